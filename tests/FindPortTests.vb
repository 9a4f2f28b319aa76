''' <summary>
''' Tests the port finder form by writing a Win32_PnPEntity table into the temp folder that the WMI
''' searcher reads, then showing the form and reading its device list. Plug rewrites that single
''' table before each scan, so each test sets its own devices, and Listed returns the list box items
''' as strings. All tests share the file and the process-wide WMI_DATA setting.
''' </summary>
Public Class FindPortTests
    Private ReadOnly table As String = IO.Path.Combine(IO.Path.GetTempPath(), "Win32_PnPEntity.tsv")

    Public Sub New()
        Environment.SetEnvironmentVariable("WMI_DATA", IO.Path.GetTempPath())
    End Sub

    Private Sub Plug(ByVal ParamArray devices As String())
        ' With no arguments only the header is written, giving an empty device set; each caption
        ' is its description plus " (COM9)".
        IO.File.WriteAllLines(table, {"Description" & vbTab & "Caption"}.Concat(devices.Select(Function(d) d & vbTab & d & " (COM9)")))
    End Sub

    Private Shared Function Listed(ByVal finder As HART_Setup.frmFindPort) As String()
        Return finder.lstDevices.Items.Cast(Of String).ToArray()
    End Function

    <Fact>
    Public Sub MainWindowOpensTheFinder()
        Plug()
        Dim main = HART_Setup.My.MyProject.Forms.frmMain
        Dim opened As HART_Setup.frmFindPort = Nothing
        ' ShowDialog blocks the click below, so this timer polls the open forms on the UI thread
        ' and clicks Close, which lets the click return with opened set.
        Dim timer As New Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
        AddHandler timer.Tick, Sub()
                                   opened = Windows.Forms.Application.OpenForms.OfType(Of HART_Setup.frmFindPort).FirstOrDefault()
                                   If opened IsNot Nothing Then timer.Stop() : opened.cmdClose.PerformClick()
                               End Sub
        main.Show()
        main.cmdFindPort.PerformClick()
        Assert.Equal(3, Listed(opened).Length)
        main.Close()
    End Sub

    <Fact>
    Public Sub ListsOnlyTheTwoDeviceKinds()
        ' The empty cell becomes a null description and the lowercase copy must not match, so
        ' matching is expected to be exact and in table order.
        Plug("", "USB RS485 Serial Converter", "Keyboard", "MicroLink HART Protocol Modem", "usb rs485 serial converter")
        Using finder As New HART_Setup.frmFindPort
            finder.Show()
            Assert.Equal({"USB RS485 Serial Converter (COM9)", "MicroLink HART Protocol Modem (COM9)"}, Listed(finder))
        End Using
    End Sub

    <Fact>
    Public Sub ScanListsTheNewSetOnly()
        Using finder As New HART_Setup.frmFindPort
            Plug()
            finder.Show()
            Assert.Equal("No USB serial devices were found.", Listed(finder)(0))
            Plug("MicroLink HART Protocol Modem")
            finder.cmdUpdate.PerformClick()
            Assert.Equal({"MicroLink HART Protocol Modem (COM9)"}, Listed(finder))
            Plug()
            finder.cmdUpdate.PerformClick()
            ' Removing the device must bring back the three-line empty message rather than keep
            ' the earlier entry.
            Assert.Equal(3, Listed(finder).Length)
        End Using
    End Sub

    <Fact>
    Public Sub CloseClosesTheFinder()
        Dim finder As New HART_Setup.frmFindPort
        finder.Show()
        finder.cmdClose.PerformClick()
        Assert.True(finder.IsDisposed)
    End Sub
End Class
