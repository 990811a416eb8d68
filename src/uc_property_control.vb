''' <summary>
''' Declares uc_property_control as a public class that has no members.
''' </summary>
Public Class uc_property_control

End Class
