''' <summary>
''' Declares the public class; this declaration adds no members or base type.
''' </summary>
Public Class uctlCompras

End Class
