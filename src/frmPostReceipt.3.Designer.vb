Partial Class frmPostReceipt
    Inherits System.Windows.Forms.Form

End Class
