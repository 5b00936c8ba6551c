''' <summary>
''' Declares the class, whose body here adds no fields, methods or behavior.
''' </summary>
Class frmNetworkSettings
End Class
