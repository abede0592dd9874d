Friend Class SR
    Friend Const ThisValueOfLanguageIsNotSupported As String = "This value of language is not supported."
End Class
