''' <summary>
''' The one Log of all parts, under the name this library's callers use.
''' </summary>
Public Class Log
    Inherits WELRITIX.classNetFramework.Log
End Class
