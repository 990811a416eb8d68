''' <summary>
''' Declares a class that has no members of its own.
''' </summary>
Class class_tr

End Class
