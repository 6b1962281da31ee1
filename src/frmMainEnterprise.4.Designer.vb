Partial Class frmMainEnterprise
    Inherits System.Windows.Forms.Form

End Class
