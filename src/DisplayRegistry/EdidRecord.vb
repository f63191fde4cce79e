' Holds one monitor's 128-byte EDID block with its name, active flag and device instance id, and
' edits the physical image size stored in that block. The size properties read and write bytes 21
' and 22 of the array in place, and SetDiagonal rescales both while keeping their ratio.
' SaveToRegistry recomputes the checksum in byte 127, then writes the block as the binary EDID
' value under the device's Device Parameters key in HKEY_LOCAL_MACHINE, so size edits must come
' before saving.
Imports Microsoft.Win32
Namespace DisplayRegistry
Friend Class EdidRecord
    Private Const WidthOffset As Byte = 21
    Private Const HeightOffset As Byte = 22
    Public DeviceName As String
    Public IsActive As Boolean
    Public PnpDeviceId As String
    Public EdidBytes As Byte()
    ''' <summary>
    ''' Works directly on byte 21 of EdidBytes, so EdidBytes must be set first, and a change stays
    ''' in memory until SaveToRegistry.
    ''' </summary>
    Public Property WidthCm() As Byte
        Get
            Return EdidBytes(WidthOffset)
        End Get
        Set(value As Byte)
            EdidBytes(WidthOffset) = value
        End Set
    End Property
    Public Property HeightCm() As Byte
        Get
            Return EdidBytes(HeightOffset)
        End Get
        Set(value As Byte)
            EdidBytes(HeightOffset) = value
        End Set
    End Property
    Public ReadOnly Property DiagonalInches() As Double
        Get
            ' Example: 53 by 30 cm gives sqrt(3709) = 60.90 cm, about 23.98 inches.
            Return (Math.Sqrt((Math.Pow(WidthCm, 2) + Math.Pow(HeightCm, 2)))) / 2.54
        End Get
    End Property
    Private ReadOnly Property DeviceKeyPath() As String
        Get
            ' Drops the last two characters of the instance id, the same trim EdidReader applies
            ' before opening this path.
            Return "SYSTEM\CurrentControlSet\Enum\" & PnpDeviceId.Substring(0, PnpDeviceId.Length - 2) & "\"
        End Get
    End Property
    Private ReadOnly Property DeviceParametersPath() As String
        Get
            Return DeviceKeyPath & "Device Parameters"
        End Get
    End Property
    Public Sub SetDiagonal(diagonalInches As Double)
        Dim diagonalCm As Double
        Dim newHeight As Double
        Dim aspectRatio As Double = WidthCm / HeightCm
        ' A projector reports no image size, so the ratio of its preferred mode's active pixels
        ' (the first detailed timing, bytes 54 to 71) stands in.
        If WidthCm = 0 OrElse HeightCm = 0 Then aspectRatio = (EdidBytes(56) + (EdidBytes(58) >> 4) * 256) / (EdidBytes(59) + (EdidBytes(61) >> 4) * 256)
        diagonalCm = diagonalInches * 2.54
        ' Solves w² + h² = d² with w = ratio × h. Example: 53/30 (ratio 1.767) at 24 inches (60.96
        ' cm) gives h = 60.96 / 2.030 = 30.03, rounded to 30, and w = 53.05, rounded to 53.
        newHeight = Math.Sqrt(Math.Pow(diagonalCm, 2) / (1 + Math.Pow(aspectRatio, 2)))
        Dim newWidth As Double = aspectRatio * newHeight
        WidthCm = Math.Round(newWidth)
        HeightCm = Math.Round(newHeight)
    End Sub
    Public Sub SaveToRegistry()
        Dim key = Registry.LocalMachine.CreateSubKey(DeviceParametersPath)
        If Not key Is Nothing Then
            UpdateChecksum()
            key.SetValue("EDID", EdidBytes, RegistryValueKind.Binary)
        End If
        key.Close()
    End Sub
    Public Sub DeleteFromRegistry()
        Try
            Registry.LocalMachine.DeleteSubKey(DeviceParametersPath)
        Catch ex As ArgumentException
        End Try
    End Sub
    Private Sub UpdateChecksum()
        Dim checksum As Integer = 0
        For index = 0 To &H7E
            checksum += EdidBytes(index)
            If checksum > Byte.MaxValue Then
                checksum -= Byte.MaxValue + &H1
            End If
        Next
        ' Makes all 128 bytes sum to 0 mod 256, the test EdidReader applies. A running sum of 0x3A
        ' gives 0xC6, and a sum of 0 stays 0.
        checksum = (Byte.MaxValue + &H1 - checksum) Mod (Byte.MaxValue + &H1)
        EdidBytes(&H7F) = checksum
    End Sub
    Public Overrides Function ToString() As String
        Return DeviceName
    End Function

End Class
End Namespace
