''' <summary>
''' Picks the text for the language chosen on LanguageSelect.
''' </summary>
Public NotInheritable Class TextUtil

    Private Sub New()
    End Sub

    ''' <summary>
    ''' The English text when My.Settings.MV_LanguageType is True, else the Japanese.
    ''' </summary>
    Public Shared Function GetMesJP_US(ByVal jp As String, ByVal us As String) As String
        If My.Settings.MV_LanguageType Then
            Return us
        End If
        Return jp
    End Function

End Class
