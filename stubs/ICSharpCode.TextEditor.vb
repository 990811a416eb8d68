' Stand-in for ICSharpCode.TextEditor (the SharpDevelop editor control, not in the project): a text
' box with the editor's switches, a clipboard handler acting on the box, and a highlighting strategy
' that only keeps its name (nothing colours the text).
Namespace ICSharpCode.TextEditor
    Public Class TextEditorControl
        Inherits StandIns.TextBoxHost
        Public ReadOnly Property Document As New Document.DefaultDocument
        Public ReadOnly Property ActiveTextAreaControl As TextAreaControl
        ''' <summary>
        ''' These switches are only stored, and nothing here reads them, so setting them changes
        ''' nothing on screen, unlike the real editor, which draws the vertical ruler, end-of-line
        ''' markers, line numbers and matching brackets.
        ''' </summary>
        Public Property ShowVRuler As Boolean
        Public Property ShowEOLMarkers As Boolean
        Public Property ShowLineNumbers As Boolean = True
        Public Property ShowMatchingBracket As Boolean = True

        Public Sub New()
            ActiveTextAreaControl = New TextAreaControl(Box)
        End Sub

        Public Property IsReadOnly As Boolean
            Get
                Return Box.ReadOnly
            End Get
            Set(value As Boolean)
                Box.ReadOnly = value
            End Set
        End Property
    End Class

    Public Class TextAreaControl
        Public ReadOnly Property TextArea As TextArea
        Friend Sub New(box As TextBox)
            TextArea = New TextArea(box)
        End Sub
    End Class

    Public Class TextArea
        Public ReadOnly Property ClipboardHandler As TextAreaClipboardHandler
        Friend Sub New(box As TextBox)
            ClipboardHandler = New TextAreaClipboardHandler(box)
        End Sub
    End Class

    Public Class TextAreaClipboardHandler
        Private ReadOnly box As TextBox
        Friend Sub New(box As TextBox)
            Me.box = box
        End Sub
        Public Sub Cut(sender As Object, e As EventArgs)
            box.Cut()
        End Sub
        Public Sub Copy(sender As Object, e As EventArgs)
            box.Copy()
        End Sub
        Public Sub Paste(sender As Object, e As EventArgs)
            box.Paste()
        End Sub
        Public Sub SelectAll(sender As Object, e As EventArgs)
            box.SelectAll()
        End Sub
    End Class
End Namespace

Namespace ICSharpCode.TextEditor.Document
    Public Class DefaultDocument
        Public Property HighlightingStrategy As DefaultHighlightingStrategy
    End Class

    Public Class DefaultHighlightingStrategy
        Public ReadOnly Property Name As String
        Public Sub New(name As String)
            Me.Name = name
        End Sub
    End Class

    Public NotInheritable Class HighlightingStrategyFactory
        Public Shared Function CreateHighlightingStrategy(name As String) As DefaultHighlightingStrategy
            Return New DefaultHighlightingStrategy(name)
        End Function
    End Class
End Namespace

' Only so that the namespaces imported by the program exist (nothing in them is used).
Namespace ICSharpCode.TextEditor.Util
    Friend Module NamespaceMarker
    End Module
End Namespace

Namespace ICSharpCode.TextEditor.Actions
    Friend Module NamespaceMarker
    End Module
End Namespace
