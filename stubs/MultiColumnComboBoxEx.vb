' Stand-in for CSUST.Data.MultiColumnComboBoxEx (a third-party multi-column combo box, not in the
' project): the program uses it as an ordinary ComboBox; ComboBoxHeight is its one own member.
Namespace CSUST.Data
    Public Class MultiColumnComboBoxEx
        Inherits ComboBox
        Public Property ComboBoxHeight As Integer
    End Class
End Namespace
