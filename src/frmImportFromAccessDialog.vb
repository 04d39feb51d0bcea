''' <summary>
''' Holds no code of its own; the designer file defines everything.
''' </summary>
Public Class frmImportFromAccessDialog

End Class
