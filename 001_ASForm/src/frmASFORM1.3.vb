Partial Public Class frmASFORM1
    Inherits System.Windows.Forms.Form

End Class
