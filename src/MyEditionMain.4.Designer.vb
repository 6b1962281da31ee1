Partial Class MyEditionMain
    Inherits System.Windows.Forms.Form

End Class
