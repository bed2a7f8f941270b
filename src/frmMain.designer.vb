Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblThumbBot As System.Windows.Forms.Label
    Friend WithEvents lblShowMe As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblThumb As System.Windows.Forms.Label
    Friend WithEvents lblMinimize As System.Windows.Forms.Label
    Friend WithEvents pnlAbout As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblVersion_Date As System.Windows.Forms.Label
    Friend WithEvents lblOwner As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Friend WithEvents lblProductId As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblLeterHint As System.Windows.Forms.Label
    Friend WithEvents lblCloseAbout As System.Windows.Forms.Label
    Friend WithEvents lblFirstLetter As System.Windows.Forms.Label
    Friend WithEvents lblDisplayNumOfLetters As System.Windows.Forms.Label
    Friend WithEvents lblDisplayFirstLetter As System.Windows.Forms.Label
    Friend WithEvents lblRelation As System.Windows.Forms.Label
    Friend WithEvents lblThesaurus As System.Windows.Forms.Label
    Friend WithEvents lblRhyme As System.Windows.Forms.Label
    Friend WithEvents lblMisc As System.Windows.Forms.Label
    Friend WithEvents lblNumDef1 As System.Windows.Forms.Label
    Friend WithEvents lblNumDef2 As System.Windows.Forms.Label
    Friend WithEvents lblNumDef3 As System.Windows.Forms.Label
    Friend WithEvents lblNumDef5 As System.Windows.Forms.Label
    Friend WithEvents lblWordCount As System.Windows.Forms.Label

End Class
