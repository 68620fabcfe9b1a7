' Shows the dialog with one server for each command-line argument, as a caller would.
Module Program
    Sub Main(ByVal args As String())
        Dim servers As New List(Of ServerInfo)
        For Each arg As String In args
            servers.Add(New ServerInfo(arg))
        Next
        Using dialog As New LicenseServerSelectionDialog(servers)
            Console.WriteLine(dialog.ShowDialog().ToString())
            If dialog.SelectedServerInfo Is Nothing Then
                Console.WriteLine("No server was chosen.")
            Else
                Console.WriteLine(dialog.SelectedServerInfo.GetLocalizedServerName())
            End If
        End Using
    End Sub
End Module
