''' <summary>
''' Declares the class frmTransparent with no members in this body.
''' </summary>
Public Class frmTransparent
End Class
