Namespace SkinMaker
''' <summary>
''' Asks for a name. OK and Cancel set DialogResult through their DialogResult property, and the
''' caller reads txtLayerName.
''' </summary>
Public Class frmName
End Class
End Namespace
