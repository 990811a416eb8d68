''' <summary>
''' Created once in data_all's type initializer and not shown anywhere yet, so the constructor does
''' nothing beyond building the empty form.
''' </summary>
Public Class dlg_out_edit

End Class
