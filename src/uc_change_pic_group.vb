''' <summary>
''' Declares a control class that adds no members or behaviour here.
''' </summary>
Public Class uc_change_pic_group

End Class
