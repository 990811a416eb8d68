' Stand-in for ScintillaNet (the 2.x Scintilla editor control): its native SciLexer library is
' Windows-only and not in the project. A plain text box keeps the page code and CSS editable; the
' language and indent settings are kept but nothing colours the text.
Namespace ScintillaNet
    Public Enum SmartIndent
        None = 0
        CPP = 1
    End Enum

    Public Class Scintilla
        Inherits StandIns.TextBoxHost
        Public ReadOnly Property Margins As New MarginCollection
        Public ReadOnly Property ConfigurationManager As New Configuration.ConfigurationManager
        Public ReadOnly Property Indentation As New Indentation
    End Class

    Public Class MarginCollection
        Public ReadOnly Property Margin0 As New Margin
    End Class

    Public Class Margin
        Public Property Width As Integer
    End Class

    Public Class Indentation
        Public Property SmartIndentType As SmartIndent
    End Class
End Namespace

Namespace ScintillaNet.Configuration
    Public Class ConfigurationManager
        Public Property Language As String = ""
    End Class
End Namespace
