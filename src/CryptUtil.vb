Namespace Global.guanlian_help
    ''' <summary>
    ''' The program's own support helper for its hidden text (init_con, de_str).
    ''' </summary>
    Public Class CryptUtil
        Public Shared Function ddString(ByVal s As String) As String
            ' This stand-in returns its input, so init_con reports a non-XML design as damaged.
            Return s
        End Function
    End Class
End Namespace
