Namespace Global.MelreRix.Windows.License.Client.UIAdapters.Base
    ''' <summary>
    ''' A license server as the selection dialog lists it: its name, and its names by culture name.
    ''' </summary>
    Public Class ServerInfo
        Private ReadOnly _serverName As String
        Private ReadOnly _localizedNames As Dictionary(Of String, String)

        Public Sub New(ByVal serverName As String, Optional ByVal localizedNames As Dictionary(Of String, String) = Nothing)
            _serverName = serverName
            _localizedNames = If(localizedNames, New Dictionary(Of String, String))
        End Sub

        ''' <summary>
        ''' The name for the current UI culture, else for its parent culture, else the plain name.
        ''' </summary>
        Public Function GetLocalizedServerName() As String
            Dim culture As System.Globalization.CultureInfo = System.Globalization.CultureInfo.CurrentUICulture
            Dim name As String = Nothing
            If _localizedNames.TryGetValue(culture.Name, name) OrElse _localizedNames.TryGetValue(culture.Parent.Name, name) Then
                Return name
            End If
            Return _serverName
        End Function
    End Class
End Namespace
