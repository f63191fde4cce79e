Imports System.Management
Imports Microsoft.Win32

Namespace DisplayRegistry
Friend Class EdidReader
    Private Shared Function UShortsToString(ByVal values() As UShort) As String
        ' Starting at 1 means the first character is always taken. Copying stops at the first zero
        ' code unit.
        Dim length As Integer = 1, chars As Char()
        While length < values.Length AndAlso values(length) <> 0
            length += 1
        End While
        ReDim chars(length - 1)
        Array.Copy(values, chars, length)
        Return New String(chars)
    End Function
	Public Shared Function ReadMonitors() As List(Of EdidRecord)
		Dim monitors As New List(Of EdidRecord)
		' A monitor whose data can't be read is left out, and the scan goes on. A failed query ends
		' the scan and returns only the monitors already added.
		Try
			Dim query As New ManagementObjectSearcher("root\WMI", "Select * From WMIMonitorID")
			For Each monitor As ManagementObject In query.Get
				Try
					' After the loop, MonitorInfo refers to the last WMI entry, which may have been
					' left out of the list.
					ModernUISettings.MonitorInfo = New EdidRecord()
					ModernUISettings.MonitorInfo.IsActive = CBool(monitor("Active"))
					ModernUISettings.MonitorInfo.PnpDeviceId = CStr(monitor("InstanceName"))
                    Dim friendlyName As String = UShortsToString(DirectCast(monitor("UserFriendlyName"), UShort()))
                    ModernUISettings.MonitorInfo.DeviceName = friendlyName
					Dim instanceName As String = monitor("InstanceName").ToString
					' This uses the same two-character trim as DeviceKeyPath, so reads and writes use
					' the same key.
					instanceName = instanceName.Substring(0, instanceName.Length - 2)
					If instanceName IsNot Nothing AndAlso instanceName.Length > 0 Then
                        Dim keyPath As String = "SYSTEM\CurrentControlSet\Enum\" & instanceName & "\Device Parameters"
						Dim key As RegistryKey = Registry.LocalMachine.OpenSubKey(keyPath, False)
						If Not key Is Nothing Then
							If TypeOf key.GetValue("EDID") Is Byte() Then
								Dim edidBytes() As Byte = DirectCast(key.GetValue("EDID"), Byte())
								Dim checksum As Integer = 0
								For Each value As Byte In edidBytes
									checksum += value
									If checksum > Byte.MaxValue Then
										checksum -= Byte.MaxValue + &H1
									End If
								Next
								' Only single 128-byte blocks whose bytes sum to 0 modulo 256 are
								' listed.
								If edidBytes.Length = &H80 AndAlso checksum = 0 Then
									ModernUISettings.MonitorInfo.EdidBytes = edidBytes
									monitors.Add(ModernUISettings.MonitorInfo)
								End If
							End If
							key.Close()
						End If
					End If
				Catch ex As Exception
				End Try
			Next
        Catch ex As Exception
        End Try
        Return monitors
    End Function
End Class
End Namespace
