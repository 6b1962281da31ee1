Partial Class MyEditionMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents tsmbribevan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmbribevanEQMS As System.Windows.Forms.ToolStripMenuItem
End Class
