Imports Infragistics.Win.UltraWinTabbedMdi
Imports System.Data.SqlClient
Partial Class frmMain
    Inherits System.Windows.Forms.Form

End Class
