''' <summary>
''' Exercises the license server selection dialog and ServerInfo name lookup through xUnit facts.
''' Dialog tests build servers from plain names with OpenWith, which shows a TestDialog and pumps
''' messages until the list fills. They then inspect the list view, press OK through the subclass,
''' and check SelectedServerInfo, DialogResult and visibility. The culture test swaps the thread's
''' UI culture and restores it afterwards.
''' </summary>
Public Class DialogTests
    ' Reaches the Protected OK button the way a caller's subclass would.
    Private Class TestDialog
        Inherits LicenseServerSelectionDialog
        Public Sub New(ByVal servers As List(Of ServerInfo))
            MyBase.New(servers)
        End Sub
        Public Sub PressOK()
            btnOK.PerformClick()
        End Sub
    End Class

    ' Shows the dialog and lets the timer fill the list.
    Private Shared Function OpenWith(ByVal ParamArray names As String()) As TestDialog
        Dim servers As New List(Of ServerInfo)
        For Each name As String In names
            servers.Add(New ServerInfo(name))
        Next
        Dim dialog As New TestDialog(servers)
        dialog.Show()
        ' With no names the list never fills, so the loop always runs the full two seconds.
        Dim deadline As Date = Date.Now.AddSeconds(2)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop Until dialog.lstDzMgrServers.Items.Count > 0 OrElse Date.Now > deadline
        Return dialog
    End Function

    <Fact>
    Public Sub OpeningListsEachServerWithTheIconAndPreselectsTheFirst()
        Using dialog As TestDialog = OpenWith("Alpha", "Beta")
            Dim items As ListView.ListViewItemCollection = dialog.lstDzMgrServers.Items
            Assert.Equal(2, items.Count)
            Assert.Equal("Alpha", items(0).Text)
            Assert.Equal("Beta", items(1).Text)
            ' Index 0 on the second item and a single image in the list mean every item shares the
            ' same icon.
            Assert.Equal(0, items(1).ImageIndex)
            Assert.Equal(1, dialog.lstDzMgrServers.SmallImageList.Images.Count)
            Assert.True(items(0).Selected)
        End Using
    End Sub

    <Fact>
    Public Sub OKReturnsTheSelectedServerAndCloses()
        Using dialog As TestDialog = OpenWith("Alpha", "Beta")
            dialog.lstDzMgrServers.Items(1).Selected = True
            dialog.PressOK()
            ' Same checks reference identity, so the dialog must return the very ServerInfo stored
            ' in the item's Tag.
            Assert.Same(dialog.lstDzMgrServers.Items(1).Tag, dialog.SelectedServerInfo)
            Assert.Equal(DialogResult.OK, dialog.DialogResult)
            Assert.False(dialog.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub OKWithoutASelectionKeepsTheDialogOpen()
        Using dialog As TestDialog = OpenWith()
            dialog.PressOK()
            Assert.Null(dialog.SelectedServerInfo)
            Assert.True(dialog.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub LocalizedNameFallsBackToTheParentCultureThenThePlainName()
        Dim names As New Dictionary(Of String, String) From {{"de", "Deutsch"}, {"de-CH", "Schweiz"}}
        Dim server As New ServerInfo("Plain", names)
        ' Saved so the Finally block can restore the culture for later tests on this thread.
        Dim saved As CultureInfo = Thread.CurrentThread.CurrentUICulture
        Try
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("de-CH")
            Assert.Equal("Schweiz", server.GetLocalizedServerName())
            ' Traced: "de-AT" has no entry, so the parent "de" supplies "Deutsch"; for "fr-FR"
            ' neither "fr-FR" nor "fr" matches, giving "Plain".
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("de-AT")
            Assert.Equal("Deutsch", server.GetLocalizedServerName())
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("fr-FR")
            Assert.Equal("Plain", server.GetLocalizedServerName())
        Finally
            Thread.CurrentThread.CurrentUICulture = saved
        End Try
    End Sub
End Class
