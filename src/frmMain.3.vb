Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "VARIABLE DECLARATION"
#End Region

End Class
