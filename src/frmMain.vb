''' <summary>
''' Main window whose one handler opens the port finder as a modal dialog.
''' </summary>
Public Class frmMain

    Private Sub cmdFindPort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFindPort.Click
        frmFindPort.ShowDialog()
    End Sub

End Class
