' Shows the caller's license servers and returns the one the user confirms. Loading starts a timer
' whose tick fills the list, tagging each row with its ServerInfo and preselecting the first. OK
' stores the selected row's tag in SelectedServerInfo and closes with DialogResult.OK.
Imports MelreRix.Windows.License.Client.UIAdapters.Base

Public Class LicenseServerSelectionDialog
    Private _infos As New List(Of ServerInfo)
    Private _selectedServerInfo As ServerInfo = Nothing

    Public Sub New()
        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo(System.Threading.Thread.CurrentThread.CurrentUICulture.Name)
        InitializeComponent()

    End Sub
    Public Sub New(ByVal serverInfos As List(Of ServerInfo))
        Me.New()
        ' The caller's list is used as is and read only when the timer fires, so changes made
        ' before then still appear.
        _infos = serverInfos
    End Sub

    Friend ReadOnly Property SelectedServerInfo() As ServerInfo
        Get
            Return _selectedServerInfo
        End Get
    End Property
    Private Sub FillList()
        lstDzMgrServers.Items.Clear()
        Dim lvt As ListViewItem = Nothing
        For Each item As ServerInfo In _infos
            lvt = New ListViewItem(item.GetLocalizedServerName())
            lvt.Tag = item
            lvt.ImageIndex = 0
            lstDzMgrServers.Items.Add(lvt)
        Next
        If lstDzMgrServers.Items.Count > 0 Then
            lstDzMgrServers.Items(0).Selected = True
        End If
    End Sub
    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' With no row or several rows selected, the click is ignored and SelectedServerInfo stays
        ' Nothing.
        If lstDzMgrServers.SelectedItems.Count <> 1 Then
            Exit Sub
        End If
        _selectedServerInfo = CType(lstDzMgrServers.SelectedItems(0).Tag, ServerInfo)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub LicenseServerSelectionDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        tmrInit.Start()
    End Sub

    Private Sub tmrInit_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrInit.Tick
        ' Stopping first makes the fill run only once.
        tmrInit.Stop()
        lstDzMgrServers.Focus()
        FillList()
    End Sub
End Class
