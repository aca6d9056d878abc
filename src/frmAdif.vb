Public Class frmAdif
    Inherits System.Windows.Forms.Form
End Class
