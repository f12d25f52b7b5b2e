''' <summary>
''' Declares a public class with no fields, properties or methods.
''' </summary>
Public Class 操作手順

End Class
