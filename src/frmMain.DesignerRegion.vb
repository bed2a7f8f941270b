Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Shortcut categories
    'Scroll bar
#End Region

End Class
