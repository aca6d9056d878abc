Public Class frmAnhängen
    Inherits System.Windows.Forms.Form
End Class
