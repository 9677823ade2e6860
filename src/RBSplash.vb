''' <summary>
''' Declares RBSplash with no members, fields or statements in its body.
''' </summary>
Public Class RBSplash

End Class
