Imports DisplayRegistry

''' <summary>
''' EDID records, on registry data made for the test.
''' </summary>
Public Class EdidTests
    Private Const Parameters = "SYSTEM\CurrentControlSet\Enum\DISPLAY\TEST\Device Parameters"

    ''' <summary>
    ''' Each test gets a new instance, so each starts on an emptied scratch registry.
    ''' </summary>
    Sub New()
        ClearScratch()
    End Sub

    ''' <summary>
    ''' Bytes 21 and 22 are the EDID's maximum image size in cm, here 52 x 29.
    ''' </summary>
    Private Shared Function Record() As EdidRecord
        Dim bytes(127) As Byte
        bytes(0) = &H35
        bytes(21) = 52
        bytes(22) = 29
        Return New EdidRecord With {.PnpDeviceId = "DISPLAY\TEST_0", .EdidBytes = bytes}
    End Function

    <Fact>
    Sub ResizingKeepsTheAspectRatio()
        Dim monitor = Record()
        ' sqrt(52² + 29²) = 59.54 cm, and 59.54 / 2.54 gives 23.44 inches.
        Assert.Equal(23.44, monitor.DiagonalInches, 2)
        monitor.SetDiagonal(24)
        ' 24 in = 60.96 cm, a factor of 1.024 over 59.54 cm, so 52 becomes 53.2 and rounds to 53,
        ' and 29 becomes 29.7 and rounds to 30.
        Assert.Equal(53, monitor.WidthCm)
        Assert.Equal(30, monitor.HeightCm)

        ' A projector reports 0 x 0 cm; its preferred mode, 1920 x 1080, gives the ratio.
        monitor.WidthCm = 0
        monitor.HeightCm = 0
        ' Bytes 56 and 58 hold the preferred mode's horizontal pixels as a low byte plus an upper
        ' nibble (0x780), and bytes 59 and 61 hold its vertical pixels the same way (0x438).
        monitor.EdidBytes(56) = &H80
        monitor.EdidBytes(58) = &H70
        monitor.EdidBytes(59) = &H38
        monitor.EdidBytes(61) = &H40
        ' 100 in = 254 cm over a 16:9 diagonal of sqrt(337) = 18.36 units, giving 13.84 cm a unit:
        ' 16 x 13.84 = 221.4 rounds to 221, and 9 x 13.84 = 124.5 rounds to 125.
        monitor.SetDiagonal(100)
        Assert.Equal(221, monitor.WidthCm)
        Assert.Equal(125, monitor.HeightCm)
    End Sub

    <Fact>
    Sub SaveWritesTheBlockWithAValidChecksumAndDeleteRemovesIt()
        Dim monitor = Record()
        monitor.SetDiagonal(24)
        monitor.SaveToRegistry()

        Dim saved = DirectCast(Stored(Registry.LocalMachine, Parameters, "EDID"), Byte())
        Assert.Equal(128, saved.Length)
        ' An EDID block's 128 bytes must sum to 0 modulo 256, and the width byte checked next has
        ' changed, so saving has to recompute the checksum.
        Assert.Equal(0, saved.Sum(Function(value) CInt(value)) Mod 256)
        Assert.Equal(53, saved(21))

        monitor.DeleteFromRegistry()
        Assert.Null(Registry.LocalMachine.OpenSubKey(Parameters))
        ' A second delete, with the key already gone, must not throw.
        monitor.DeleteFromRegistry()
    End Sub

    <Fact>
    Sub ReadMonitorsIsEmptyWithoutWmi()
        Assert.Empty(EdidReader.ReadMonitors())
    End Sub
End Class
