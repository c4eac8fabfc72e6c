Partial Public Class frmMaster
    Inherits System.Windows.Forms.Form

End Class
