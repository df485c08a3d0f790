Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

#Region "Vars and Global Property"
#End Region

#Region "Vars for our specific graphs"
#End Region

End Class
