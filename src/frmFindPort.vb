' Lists attached devices whose Windows Plug and Play description matches one of two fixed strings,
' by querying WMI's Win32_PnPEntity class and adding each match's caption to the list box. Loading
' the form and clicking the update button both clear the list and zero the counter before
' rescanning, because ScanPorts itself does neither and would otherwise append to earlier results.
Imports System.Management

Public Class frmFindPort

    Friend ManObjReturn As ManagementObjectCollection
    Friend ManObjSearch As ManagementObjectSearcher
    Friend DevicesFound As Integer

    Private Sub frmFindPort_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lstDevices.Items.Clear()
        Me.DevicesFound = 0
        ScanPorts()
    End Sub

    Sub ScanPorts()

        Dim ManObj As ManagementBaseObject

        ' The previous scan's collection and searcher are disposed before being replaced, so
        ' repeated rescans release their WMI objects.
        If ManObjReturn IsNot Nothing Then ManObjReturn.Dispose()
        If ManObjSearch IsNot Nothing Then ManObjSearch.Dispose()

        ManObjSearch = New ManagementObjectSearcher("Select * from Win32_PnPEntity")
        ManObjReturn = ManObjSearch.Get()

        For Each ManObj In ManObjReturn
            ' Exact, case-sensitive match; a Description differing in any character, or null, is skipped.
            If CStr(ManObj("Description")) = "USB RS485 Serial Converter" Then
                lstDevices.Items.Add(ManObj("Caption"))
                Me.DevicesFound = Me.DevicesFound + 1
            End If
            ' The two descriptions differ, so any one device adds at most one entry and one count.
            If CStr(ManObj("Description")) = "MicroLink HART Protocol Modem" Then
                lstDevices.Items.Add(ManObj("Caption"))
                Me.DevicesFound = Me.DevicesFound + 1
            End If
        Next

        ' With zero matches the box shows these three help lines instead of any captions.
        If Me.DevicesFound = 0 Then
            lstDevices.Items.Add("No USB serial devices were found.")
            lstDevices.Items.Add("Make sure your device is plugged in to a USB port")
            lstDevices.Items.Add("and then click Scan to search again.")
        End If

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        lstDevices.Items.Clear()
        DevicesFound = 0
        ScanPorts()
    End Sub

End Class
