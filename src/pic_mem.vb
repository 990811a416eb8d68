''' <summary>
''' Declares a public class that has no fields, methods or behavior of its own.
''' </summary>
Public Class pic_mem
End Class
