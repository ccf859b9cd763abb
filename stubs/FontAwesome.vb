' Stand-in for FontAwesome.Sharp (the icon button library): IconButton is a plain Button here.
Namespace FontAwesome.Sharp
    Public Class IconButton
        Inherits Button
    End Class
End Namespace
