Option Strict Off
Option Explicit On 

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMain))
        Me.txtUserWord = New System.Windows.Forms.TextBox()
        Me.lblUserResult = New System.Windows.Forms.Label()
        Me.lblSearch = New System.Windows.Forms.Label()
        Me.lblClose = New System.Windows.Forms.Label()
        Me.pnlDefinition = New System.Windows.Forms.Panel()
        Me.txtDefinition = New System.Windows.Forms.RichTextBox()
        Me.lblDefinition = New System.Windows.Forms.Label()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.lblAbout = New System.Windows.Forms.Label()
        Me.lblLookup = New System.Windows.Forms.Label()
        Me.lblHint = New System.Windows.Forms.Label()
        Me.pnlScroll = New System.Windows.Forms.Panel()
        Me.lblThumb = New System.Windows.Forms.Label()
        Me.lblThumbTop = New System.Windows.Forms.Label()
        Me.lblThumbBot = New System.Windows.Forms.Label()
        Me.lblPeople = New System.Windows.Forms.Label()
        Me.lblRandom = New System.Windows.Forms.Label()
        Me.lblMusic = New System.Windows.Forms.Label()
        Me.lblFood = New System.Windows.Forms.Label()
        Me.lblScience = New System.Windows.Forms.Label()
        Me.lblLegal = New System.Windows.Forms.Label()
        Me.lblNature = New System.Windows.Forms.Label()
        Me.lblAnimal = New System.Windows.Forms.Label()
        Me.lblEmotion = New System.Windows.Forms.Label()
        Me.lblMilitary = New System.Windows.Forms.Label()
        Me.lblReligion = New System.Windows.Forms.Label()
        Me.lblMedical = New System.Windows.Forms.Label()
        Me.lblHardware = New System.Windows.Forms.Label()
        Me.lblThings = New System.Windows.Forms.Label()
        Me.lblPlaces = New System.Windows.Forms.Label()
        Me.lblNames = New System.Windows.Forms.Label()
        Me.lblNouns = New System.Windows.Forms.Label()
        Me.lblVerbs = New System.Windows.Forms.Label()
        Me.lblAdjectives = New System.Windows.Forms.Label()
        Me.lblAdverbs = New System.Windows.Forms.Label()
        Me.lblShowMe = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblMinimize = New System.Windows.Forms.Label()
        Me.pnlAbout = New System.Windows.Forms.Panel()
        Me.lblCloseAbout = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblVersion_Date = New System.Windows.Forms.Label()
        Me.lblOwner = New System.Windows.Forms.Label()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.lblProductId = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblLeterHint = New System.Windows.Forms.Label()
        Me.lblFirstLetter = New System.Windows.Forms.Label()
        Me.lblDisplayNumOfLetters = New System.Windows.Forms.Label()
        Me.lblDisplayFirstLetter = New System.Windows.Forms.Label()
        Me.lblRelation = New System.Windows.Forms.Label()
        Me.lblThesaurus = New System.Windows.Forms.Label()
        Me.lblRhyme = New System.Windows.Forms.Label()
        Me.lblMisc = New System.Windows.Forms.Label()
        Me.lblNumDef1 = New System.Windows.Forms.Label()
        Me.lblNumDef2 = New System.Windows.Forms.Label()
        Me.lblNumDef3 = New System.Windows.Forms.Label()
        Me.lblNumDef5 = New System.Windows.Forms.Label()
        Me.lblWordCount = New System.Windows.Forms.Label()
        Me.pnlDefinition.SuspendLayout()
        Me.pnlScroll.SuspendLayout()
        Me.pnlAbout.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtUserWord
        '
        Me.txtUserWord.BackColor = System.Drawing.Color.Ivory
        Me.txtUserWord.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtUserWord.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserWord.Location = New System.Drawing.Point(531, 180)
        Me.txtUserWord.Name = "txtUserWord"
        Me.txtUserWord.Size = New System.Drawing.Size(214, 19)
        Me.txtUserWord.TabIndex = 1
        Me.txtUserWord.Text = "Type your try word here."
        Me.txtUserWord.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblUserResult
        '
        Me.lblUserResult.BackColor = System.Drawing.Color.Transparent
        Me.lblUserResult.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserResult.ForeColor = System.Drawing.Color.Yellow
        Me.lblUserResult.Location = New System.Drawing.Point(30, 155)
        Me.lblUserResult.Name = "lblUserResult"
        Me.lblUserResult.Size = New System.Drawing.Size(231, 69)
        Me.lblUserResult.TabIndex = 2
        Me.lblUserResult.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblUserResult.Visible = False
        '
        'lblSearch
        '
        Me.lblSearch.BackColor = System.Drawing.Color.Transparent
        Me.lblSearch.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblSearch.ForeColor = System.Drawing.Color.Ivory
        Me.lblSearch.Location = New System.Drawing.Point(537, 228)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(111, 36)
        Me.lblSearch.TabIndex = 5
        Me.lblSearch.Text = "Try Word"
        Me.lblSearch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblClose
        '
        Me.lblClose.BackColor = System.Drawing.Color.Transparent
        Me.lblClose.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblClose.ForeColor = System.Drawing.Color.Ivory
        Me.lblClose.Location = New System.Drawing.Point(143, 529)
        Me.lblClose.Name = "lblClose"
        Me.lblClose.Size = New System.Drawing.Size(100, 36)
        Me.lblClose.TabIndex = 14
        Me.lblClose.Text = "Close"
        Me.lblClose.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlDefinition
        '
        Me.pnlDefinition.BackColor = System.Drawing.Color.Ivory
        Me.pnlDefinition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDefinition.Controls.Add(Me.txtDefinition)
        Me.pnlDefinition.DockPadding.Bottom = 5
        Me.pnlDefinition.DockPadding.Top = 5
        Me.pnlDefinition.Location = New System.Drawing.Point(44, 240)
        Me.pnlDefinition.Name = "pnlDefinition"
        Me.pnlDefinition.Size = New System.Drawing.Size(324, 271)
        Me.pnlDefinition.TabIndex = 15
        '
        'txtDefinition
        '
        Me.txtDefinition.BackColor = System.Drawing.Color.Ivory
        Me.txtDefinition.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtDefinition.DetectUrls = False
        Me.txtDefinition.Dock = System.Windows.Forms.DockStyle.Left
        Me.txtDefinition.Location = New System.Drawing.Point(0, 5)
        Me.txtDefinition.Name = "txtDefinition"
        Me.txtDefinition.ReadOnly = True
        Me.txtDefinition.RightMargin = 295
        Me.txtDefinition.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedVertical
        Me.txtDefinition.ShowSelectionMargin = True
        Me.txtDefinition.Size = New System.Drawing.Size(338, 259)
        Me.txtDefinition.TabIndex = 0
        Me.txtDefinition.Text = ""
        '
        'lblDefinition
        '
        Me.lblDefinition.BackColor = System.Drawing.Color.Ivory
        Me.lblDefinition.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDefinition.Location = New System.Drawing.Point(68, 68)
        Me.lblDefinition.Name = "lblDefinition"
        Me.lblDefinition.Size = New System.Drawing.Size(664, 68)
        Me.lblDefinition.TabIndex = 18
        Me.lblDefinition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHelp
        '
        Me.lblHelp.BackColor = System.Drawing.Color.Transparent
        Me.lblHelp.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblHelp.ForeColor = System.Drawing.Color.Ivory
        Me.lblHelp.Location = New System.Drawing.Point(38, 529)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(100, 36)
        Me.lblHelp.TabIndex = 19
        Me.lblHelp.Text = "Help"
        Me.lblHelp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAbout
        '
        Me.lblAbout.BackColor = System.Drawing.Color.Transparent
        Me.lblAbout.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblAbout.ForeColor = System.Drawing.Color.Ivory
        Me.lblAbout.Location = New System.Drawing.Point(248, 529)
        Me.lblAbout.Name = "lblAbout"
        Me.lblAbout.Size = New System.Drawing.Size(100, 36)
        Me.lblAbout.TabIndex = 20
        Me.lblAbout.Text = "About"
        Me.lblAbout.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLookup
        '
        Me.lblLookup.BackColor = System.Drawing.Color.Transparent
        Me.lblLookup.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblLookup.ForeColor = System.Drawing.Color.Ivory
        Me.lblLookup.Location = New System.Drawing.Point(655, 228)
        Me.lblLookup.Name = "lblLookup"
        Me.lblLookup.Size = New System.Drawing.Size(111, 36)
        Me.lblLookup.TabIndex = 21
        Me.lblLookup.Text = "Look Up"
        Me.lblLookup.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHint
        '
        Me.lblHint.BackColor = System.Drawing.Color.Transparent
        Me.lblHint.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHint.ForeColor = System.Drawing.Color.Ivory
        Me.lblHint.Location = New System.Drawing.Point(306, 161)
        Me.lblHint.Name = "lblHint"
        Me.lblHint.Size = New System.Drawing.Size(156, 26)
        Me.lblHint.TabIndex = 23
        Me.lblHint.Text = "Hint"
        Me.lblHint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlScroll
        '
        Me.pnlScroll.BackgroundImage = CType(resources.GetObject("pnlScroll.BackgroundImage"), System.Drawing.Image)
        Me.pnlScroll.Controls.Add(Me.lblThumb)
        Me.pnlScroll.Location = New System.Drawing.Point(373, 240)
        Me.pnlScroll.Name = "pnlScroll"
        Me.pnlScroll.Size = New System.Drawing.Size(22, 271)
        Me.pnlScroll.TabIndex = 27
        '
        'lblThumb
        '
        Me.lblThumb.Image = CType(resources.GetObject("lblThumb.Image"), System.Drawing.Image)
        Me.lblThumb.Location = New System.Drawing.Point(0, 0)
        Me.lblThumb.Name = "lblThumb"
        Me.lblThumb.Size = New System.Drawing.Size(22, 28)
        Me.lblThumb.TabIndex = 0
        '
        'lblThumbTop
        '
        Me.lblThumbTop.Image = CType(resources.GetObject("lblThumbTop.Image"), System.Drawing.Image)
        Me.lblThumbTop.Location = New System.Drawing.Point(367, 207)
        Me.lblThumbTop.Name = "lblThumbTop"
        Me.lblThumbTop.Size = New System.Drawing.Size(36, 33)
        Me.lblThumbTop.TabIndex = 28
        '
        'lblThumbBot
        '
        Me.lblThumbBot.Image = CType(resources.GetObject("lblThumbBot.Image"), System.Drawing.Image)
        Me.lblThumbBot.Location = New System.Drawing.Point(366, 511)
        Me.lblThumbBot.Name = "lblThumbBot"
        Me.lblThumbBot.Size = New System.Drawing.Size(37, 36)
        Me.lblThumbBot.TabIndex = 29
        '
        'lblPeople
        '
        Me.lblPeople.BackColor = System.Drawing.Color.Transparent
        Me.lblPeople.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblPeople.ForeColor = System.Drawing.Color.Ivory
        Me.lblPeople.Location = New System.Drawing.Point(655, 529)
        Me.lblPeople.Name = "lblPeople"
        Me.lblPeople.Size = New System.Drawing.Size(111, 36)
        Me.lblPeople.TabIndex = 50
        Me.lblPeople.Text = "People"
        Me.lblPeople.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRandom
        '
        Me.lblRandom.BackColor = System.Drawing.Color.Transparent
        Me.lblRandom.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblRandom.ForeColor = System.Drawing.Color.Ivory
        Me.lblRandom.Location = New System.Drawing.Point(539, 270)
        Me.lblRandom.Name = "lblRandom"
        Me.lblRandom.Size = New System.Drawing.Size(111, 36)
        Me.lblRandom.TabIndex = 49
        Me.lblRandom.Text = "Random"
        Me.lblRandom.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMusic
        '
        Me.lblMusic.BackColor = System.Drawing.Color.Transparent
        Me.lblMusic.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblMusic.ForeColor = System.Drawing.Color.Ivory
        Me.lblMusic.Location = New System.Drawing.Point(539, 529)
        Me.lblMusic.Name = "lblMusic"
        Me.lblMusic.Size = New System.Drawing.Size(111, 36)
        Me.lblMusic.TabIndex = 48
        Me.lblMusic.Text = "Music"
        Me.lblMusic.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFood
        '
        Me.lblFood.BackColor = System.Drawing.Color.Transparent
        Me.lblFood.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblFood.ForeColor = System.Drawing.Color.Ivory
        Me.lblFood.Location = New System.Drawing.Point(539, 400)
        Me.lblFood.Name = "lblFood"
        Me.lblFood.Size = New System.Drawing.Size(111, 36)
        Me.lblFood.TabIndex = 46
        Me.lblFood.Text = "Food"
        Me.lblFood.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblScience
        '
        Me.lblScience.BackColor = System.Drawing.Color.Transparent
        Me.lblScience.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblScience.ForeColor = System.Drawing.Color.Ivory
        Me.lblScience.Location = New System.Drawing.Point(655, 270)
        Me.lblScience.Name = "lblScience"
        Me.lblScience.Size = New System.Drawing.Size(111, 36)
        Me.lblScience.TabIndex = 45
        Me.lblScience.Text = "Science"
        Me.lblScience.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLegal
        '
        Me.lblLegal.BackColor = System.Drawing.Color.Transparent
        Me.lblLegal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblLegal.ForeColor = System.Drawing.Color.Ivory
        Me.lblLegal.Location = New System.Drawing.Point(423, 529)
        Me.lblLegal.Name = "lblLegal"
        Me.lblLegal.Size = New System.Drawing.Size(111, 36)
        Me.lblLegal.TabIndex = 44
        Me.lblLegal.Text = "Legal"
        Me.lblLegal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNature
        '
        Me.lblNature.BackColor = System.Drawing.Color.Transparent
        Me.lblNature.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblNature.ForeColor = System.Drawing.Color.Ivory
        Me.lblNature.Location = New System.Drawing.Point(423, 443)
        Me.lblNature.Name = "lblNature"
        Me.lblNature.Size = New System.Drawing.Size(111, 36)
        Me.lblNature.TabIndex = 43
        Me.lblNature.Text = "Nature"
        Me.lblNature.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAnimal
        '
        Me.lblAnimal.BackColor = System.Drawing.Color.Transparent
        Me.lblAnimal.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblAnimal.ForeColor = System.Drawing.Color.Ivory
        Me.lblAnimal.Location = New System.Drawing.Point(655, 356)
        Me.lblAnimal.Name = "lblAnimal"
        Me.lblAnimal.Size = New System.Drawing.Size(111, 36)
        Me.lblAnimal.TabIndex = 42
        Me.lblAnimal.Text = "Animal"
        Me.lblAnimal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEmotion
        '
        Me.lblEmotion.BackColor = System.Drawing.Color.Transparent
        Me.lblEmotion.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblEmotion.ForeColor = System.Drawing.Color.Ivory
        Me.lblEmotion.Location = New System.Drawing.Point(423, 400)
        Me.lblEmotion.Name = "lblEmotion"
        Me.lblEmotion.Size = New System.Drawing.Size(111, 36)
        Me.lblEmotion.TabIndex = 41
        Me.lblEmotion.Text = "Emotion"
        Me.lblEmotion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMilitary
        '
        Me.lblMilitary.BackColor = System.Drawing.Color.Transparent
        Me.lblMilitary.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblMilitary.ForeColor = System.Drawing.Color.Ivory
        Me.lblMilitary.Location = New System.Drawing.Point(539, 443)
        Me.lblMilitary.Name = "lblMilitary"
        Me.lblMilitary.Size = New System.Drawing.Size(111, 36)
        Me.lblMilitary.TabIndex = 40
        Me.lblMilitary.Text = "Military"
        Me.lblMilitary.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblReligion
        '
        Me.lblReligion.BackColor = System.Drawing.Color.Transparent
        Me.lblReligion.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblReligion.ForeColor = System.Drawing.Color.Ivory
        Me.lblReligion.Location = New System.Drawing.Point(655, 314)
        Me.lblReligion.Name = "lblReligion"
        Me.lblReligion.Size = New System.Drawing.Size(111, 36)
        Me.lblReligion.TabIndex = 39
        Me.lblReligion.Text = "Religion"
        Me.lblReligion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMedical
        '
        Me.lblMedical.BackColor = System.Drawing.Color.Transparent
        Me.lblMedical.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblMedical.ForeColor = System.Drawing.Color.Ivory
        Me.lblMedical.Location = New System.Drawing.Point(655, 443)
        Me.lblMedical.Name = "lblMedical"
        Me.lblMedical.Size = New System.Drawing.Size(111, 36)
        Me.lblMedical.TabIndex = 38
        Me.lblMedical.Text = "Medical"
        Me.lblMedical.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHardware
        '
        Me.lblHardware.BackColor = System.Drawing.Color.Transparent
        Me.lblHardware.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblHardware.ForeColor = System.Drawing.Color.Ivory
        Me.lblHardware.Location = New System.Drawing.Point(423, 270)
        Me.lblHardware.Name = "lblHardware"
        Me.lblHardware.Size = New System.Drawing.Size(111, 36)
        Me.lblHardware.TabIndex = 37
        Me.lblHardware.Text = "Hardware"
        Me.lblHardware.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblThings
        '
        Me.lblThings.BackColor = System.Drawing.Color.Transparent
        Me.lblThings.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblThings.ForeColor = System.Drawing.Color.Ivory
        Me.lblThings.Location = New System.Drawing.Point(539, 486)
        Me.lblThings.Name = "lblThings"
        Me.lblThings.Size = New System.Drawing.Size(111, 36)
        Me.lblThings.TabIndex = 36
        Me.lblThings.Text = "Things"
        Me.lblThings.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPlaces
        '
        Me.lblPlaces.BackColor = System.Drawing.Color.Transparent
        Me.lblPlaces.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblPlaces.ForeColor = System.Drawing.Color.Ivory
        Me.lblPlaces.Location = New System.Drawing.Point(655, 400)
        Me.lblPlaces.Name = "lblPlaces"
        Me.lblPlaces.Size = New System.Drawing.Size(111, 36)
        Me.lblPlaces.TabIndex = 35
        Me.lblPlaces.Text = "Places"
        Me.lblPlaces.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNames
        '
        Me.lblNames.BackColor = System.Drawing.Color.Transparent
        Me.lblNames.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblNames.ForeColor = System.Drawing.Color.Ivory
        Me.lblNames.Location = New System.Drawing.Point(423, 486)
        Me.lblNames.Name = "lblNames"
        Me.lblNames.Size = New System.Drawing.Size(111, 36)
        Me.lblNames.TabIndex = 34
        Me.lblNames.Text = "Names"
        Me.lblNames.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNouns
        '
        Me.lblNouns.BackColor = System.Drawing.Color.Transparent
        Me.lblNouns.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblNouns.ForeColor = System.Drawing.Color.Ivory
        Me.lblNouns.Location = New System.Drawing.Point(423, 356)
        Me.lblNouns.Name = "lblNouns"
        Me.lblNouns.Size = New System.Drawing.Size(111, 36)
        Me.lblNouns.TabIndex = 33
        Me.lblNouns.Text = "Nouns"
        Me.lblNouns.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVerbs
        '
        Me.lblVerbs.BackColor = System.Drawing.Color.Transparent
        Me.lblVerbs.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblVerbs.ForeColor = System.Drawing.Color.Ivory
        Me.lblVerbs.Location = New System.Drawing.Point(539, 314)
        Me.lblVerbs.Name = "lblVerbs"
        Me.lblVerbs.Size = New System.Drawing.Size(111, 36)
        Me.lblVerbs.TabIndex = 32
        Me.lblVerbs.Text = "Verbs"
        Me.lblVerbs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAdjectives
        '
        Me.lblAdjectives.BackColor = System.Drawing.Color.Transparent
        Me.lblAdjectives.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblAdjectives.ForeColor = System.Drawing.Color.Ivory
        Me.lblAdjectives.Location = New System.Drawing.Point(539, 356)
        Me.lblAdjectives.Name = "lblAdjectives"
        Me.lblAdjectives.Size = New System.Drawing.Size(111, 36)
        Me.lblAdjectives.TabIndex = 31
        Me.lblAdjectives.Text = "Adjectives"
        Me.lblAdjectives.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAdverbs
        '
        Me.lblAdverbs.BackColor = System.Drawing.Color.Transparent
        Me.lblAdverbs.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblAdverbs.ForeColor = System.Drawing.Color.Ivory
        Me.lblAdverbs.Location = New System.Drawing.Point(423, 314)
        Me.lblAdverbs.Name = "lblAdverbs"
        Me.lblAdverbs.Size = New System.Drawing.Size(111, 36)
        Me.lblAdverbs.TabIndex = 30
        Me.lblAdverbs.Text = "Adverbs"
        Me.lblAdverbs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblShowMe
        '
        Me.lblShowMe.BackColor = System.Drawing.Color.Transparent
        Me.lblShowMe.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblShowMe.ForeColor = System.Drawing.Color.Ivory
        Me.lblShowMe.Location = New System.Drawing.Point(423, 228)
        Me.lblShowMe.Name = "lblShowMe"
        Me.lblShowMe.Size = New System.Drawing.Size(111, 36)
        Me.lblShowMe.TabIndex = 51
        Me.lblShowMe.Text = "Show Me"
        Me.lblShowMe.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMinimize
        '
        Me.lblMinimize.Image = CType(resources.GetObject("lblMinimize.Image"), System.Drawing.Image)
        Me.lblMinimize.Location = New System.Drawing.Point(372, 557)
        Me.lblMinimize.Name = "lblMinimize"
        Me.lblMinimize.Size = New System.Drawing.Size(25, 43)
        Me.lblMinimize.TabIndex = 52
        '
        'pnlAbout
        '
        Me.pnlAbout.BackColor = System.Drawing.Color.DarkBlue
        Me.pnlAbout.BackgroundImage = CType(resources.GetObject("pnlAbout.BackgroundImage"), System.Drawing.Image)
        Me.pnlAbout.Controls.Add(Me.lblCloseAbout)
        Me.pnlAbout.Controls.Add(Me.Label8)
        Me.pnlAbout.Controls.Add(Me.lblVersion_Date)
        Me.pnlAbout.Controls.Add(Me.lblOwner)
        Me.pnlAbout.Controls.Add(Me.lblCompany)
        Me.pnlAbout.Controls.Add(Me.lblProductId)
        Me.pnlAbout.Controls.Add(Me.LinkLabel1)
        Me.pnlAbout.Controls.Add(Me.Label6)
        Me.pnlAbout.Controls.Add(Me.Label5)
        Me.pnlAbout.Controls.Add(Me.Label4)
        Me.pnlAbout.Controls.Add(Me.Label2)
        Me.pnlAbout.Controls.Add(Me.Label7)
        Me.pnlAbout.Location = New System.Drawing.Point(174, 642)
        Me.pnlAbout.Name = "pnlAbout"
        Me.pnlAbout.Size = New System.Drawing.Size(452, 335)
        Me.pnlAbout.TabIndex = 140
        Me.pnlAbout.Visible = False
        '
        'lblCloseAbout
        '
        Me.lblCloseAbout.BackColor = System.Drawing.Color.Transparent
        Me.lblCloseAbout.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCloseAbout.ForeColor = System.Drawing.Color.Ivory
        Me.lblCloseAbout.Location = New System.Drawing.Point(341, 284)
        Me.lblCloseAbout.Name = "lblCloseAbout"
        Me.lblCloseAbout.Size = New System.Drawing.Size(83, 32)
        Me.lblCloseAbout.TabIndex = 15
        Me.lblCloseAbout.Text = "Close"
        Me.lblCloseAbout.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Ivory
        Me.Label8.Location = New System.Drawing.Point(50, 212)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(358, 34)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "WordsWorth comes in 3 different versions - for the Young, for Adults, and Delux" & _
        "e. Starting at only $9.95."
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblVersion_Date
        '
        Me.lblVersion_Date.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion_Date.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion_Date.ForeColor = System.Drawing.Color.Ivory
        Me.lblVersion_Date.Location = New System.Drawing.Point(44, 156)
        Me.lblVersion_Date.Name = "lblVersion_Date"
        Me.lblVersion_Date.Size = New System.Drawing.Size(368, 16)
        Me.lblVersion_Date.TabIndex = 12
        Me.lblVersion_Date.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOwner
        '
        Me.lblOwner.BackColor = System.Drawing.Color.Transparent
        Me.lblOwner.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOwner.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOwner.ForeColor = System.Drawing.Color.Ivory
        Me.lblOwner.Location = New System.Drawing.Point(141, 60)
        Me.lblOwner.Name = "lblOwner"
        Me.lblOwner.Size = New System.Drawing.Size(275, 24)
        Me.lblOwner.TabIndex = 11
        Me.lblOwner.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCompany
        '
        Me.lblCompany.BackColor = System.Drawing.Color.Transparent
        Me.lblCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCompany.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Ivory
        Me.lblCompany.Location = New System.Drawing.Point(141, 92)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(275, 24)
        Me.lblCompany.TabIndex = 9
        Me.lblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblProductId
        '
        Me.lblProductId.BackColor = System.Drawing.Color.Transparent
        Me.lblProductId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblProductId.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductId.ForeColor = System.Drawing.Color.Ivory
        Me.lblProductId.Location = New System.Drawing.Point(40, 124)
        Me.lblProductId.Name = "lblProductId"
        Me.lblProductId.Size = New System.Drawing.Size(376, 26)
        Me.lblProductId.TabIndex = 8
        Me.lblProductId.Text = "30 Day Evaluation"
        Me.lblProductId.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.LightBlue
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Font = New System.Drawing.Font("Arial Rounded MT Bold", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LinkLabel1.LinkColor = System.Drawing.Color.Gold
        Me.LinkLabel1.Location = New System.Drawing.Point(117, 188)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(215, 25)
        Me.LinkLabel1.TabIndex = 7
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.Telvaren.com"
        Me.LinkLabel1.UseMnemonic = False
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.Red
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Ivory
        Me.Label6.Location = New System.Drawing.Point(73, 92)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 17)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Company:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Ivory
        Me.Label5.Location = New System.Drawing.Point(49, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 17)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Registered To:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial Rounded MT Bold", 20.25!, System.Drawing.FontStyle.Italic Or System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Ivory
        Me.Label4.Location = New System.Drawing.Point(102, 14)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(247, 35)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "WordsWorth Trial"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Ivory
        Me.Label2.Location = New System.Drawing.Point(40, 262)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(271, 55)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Warning: This computer program is protected by copyright law and international tr" & _
        "eaties. Unauthorized repreoduction or distribution of this program, or any porti" & _
        "on of it, may result in severe criminal penalties."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.UseMnemonic = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(40, 180)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(376, 76)
        Me.Label7.TabIndex = 13
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label7.UseMnemonic = False
        '
        'lblLeterHint
        '
        Me.lblLeterHint.BackColor = System.Drawing.Color.Transparent
        Me.lblLeterHint.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeterHint.ForeColor = System.Drawing.Color.Ivory
        Me.lblLeterHint.Location = New System.Drawing.Point(471, 156)
        Me.lblLeterHint.Name = "lblLeterHint"
        Me.lblLeterHint.Size = New System.Drawing.Size(36, 33)
        Me.lblLeterHint.TabIndex = 141
        Me.lblLeterHint.Text = "#"
        Me.lblLeterHint.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFirstLetter
        '
        Me.lblFirstLetter.BackColor = System.Drawing.Color.Transparent
        Me.lblFirstLetter.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirstLetter.ForeColor = System.Drawing.Color.Ivory
        Me.lblFirstLetter.Location = New System.Drawing.Point(471, 191)
        Me.lblFirstLetter.Name = "lblFirstLetter"
        Me.lblFirstLetter.Size = New System.Drawing.Size(36, 33)
        Me.lblFirstLetter.TabIndex = 142
        Me.lblFirstLetter.Text = "F"
        Me.lblFirstLetter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDisplayNumOfLetters
        '
        Me.lblDisplayNumOfLetters.BackColor = System.Drawing.Color.Transparent
        Me.lblDisplayNumOfLetters.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplayNumOfLetters.ForeColor = System.Drawing.Color.Ivory
        Me.lblDisplayNumOfLetters.Location = New System.Drawing.Point(72, 168)
        Me.lblDisplayNumOfLetters.Name = "lblDisplayNumOfLetters"
        Me.lblDisplayNumOfLetters.Size = New System.Drawing.Size(168, 20)
        Me.lblDisplayNumOfLetters.TabIndex = 143
        Me.lblDisplayNumOfLetters.Visible = False
        '
        'lblDisplayFirstLetter
        '
        Me.lblDisplayFirstLetter.BackColor = System.Drawing.Color.Transparent
        Me.lblDisplayFirstLetter.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisplayFirstLetter.ForeColor = System.Drawing.Color.Ivory
        Me.lblDisplayFirstLetter.Location = New System.Drawing.Point(80, 187)
        Me.lblDisplayFirstLetter.Name = "lblDisplayFirstLetter"
        Me.lblDisplayFirstLetter.Size = New System.Drawing.Size(161, 20)
        Me.lblDisplayFirstLetter.TabIndex = 144
        Me.lblDisplayFirstLetter.Visible = False
        '
        'lblRelation
        '
        Me.lblRelation.BackColor = System.Drawing.Color.Transparent
        Me.lblRelation.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblRelation.ForeColor = System.Drawing.Color.Ivory
        Me.lblRelation.Location = New System.Drawing.Point(34, 156)
        Me.lblRelation.Name = "lblRelation"
        Me.lblRelation.Size = New System.Drawing.Size(217, 67)
        Me.lblRelation.TabIndex = 146
        Me.lblRelation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblRelation.UseMnemonic = False
        Me.lblRelation.Visible = False
        '
        'lblThesaurus
        '
        Me.lblThesaurus.BackColor = System.Drawing.Color.Transparent
        Me.lblThesaurus.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThesaurus.ForeColor = System.Drawing.Color.Ivory
        Me.lblThesaurus.Location = New System.Drawing.Point(263, 156)
        Me.lblThesaurus.Name = "lblThesaurus"
        Me.lblThesaurus.Size = New System.Drawing.Size(36, 33)
        Me.lblThesaurus.TabIndex = 147
        Me.lblThesaurus.Text = "T"
        Me.lblThesaurus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRhyme
        '
        Me.lblRhyme.BackColor = System.Drawing.Color.Transparent
        Me.lblRhyme.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRhyme.ForeColor = System.Drawing.Color.Ivory
        Me.lblRhyme.Location = New System.Drawing.Point(263, 191)
        Me.lblRhyme.Name = "lblRhyme"
        Me.lblRhyme.Size = New System.Drawing.Size(36, 33)
        Me.lblRhyme.TabIndex = 148
        Me.lblRhyme.Text = "R"
        Me.lblRhyme.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMisc
        '
        Me.lblMisc.BackColor = System.Drawing.Color.Transparent
        Me.lblMisc.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblMisc.ForeColor = System.Drawing.Color.Ivory
        Me.lblMisc.Location = New System.Drawing.Point(655, 486)
        Me.lblMisc.Name = "lblMisc"
        Me.lblMisc.Size = New System.Drawing.Size(111, 36)
        Me.lblMisc.TabIndex = 149
        Me.lblMisc.Text = "Misc"
        Me.lblMisc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumDef1
        '
        Me.lblNumDef1.BackColor = System.Drawing.Color.Transparent
        Me.lblNumDef1.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumDef1.ForeColor = System.Drawing.Color.Ivory
        Me.lblNumDef1.Location = New System.Drawing.Point(303, 198)
        Me.lblNumDef1.Name = "lblNumDef1"
        Me.lblNumDef1.Size = New System.Drawing.Size(26, 26)
        Me.lblNumDef1.TabIndex = 152
        Me.lblNumDef1.Text = "1"
        Me.lblNumDef1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumDef2
        '
        Me.lblNumDef2.BackColor = System.Drawing.Color.Transparent
        Me.lblNumDef2.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumDef2.ForeColor = System.Drawing.Color.Ivory
        Me.lblNumDef2.Location = New System.Drawing.Point(336, 198)
        Me.lblNumDef2.Name = "lblNumDef2"
        Me.lblNumDef2.Size = New System.Drawing.Size(26, 26)
        Me.lblNumDef2.TabIndex = 153
        Me.lblNumDef2.Text = "2"
        Me.lblNumDef2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumDef3
        '
        Me.lblNumDef3.BackColor = System.Drawing.Color.Transparent
        Me.lblNumDef3.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumDef3.ForeColor = System.Drawing.Color.Ivory
        Me.lblNumDef3.Location = New System.Drawing.Point(407, 198)
        Me.lblNumDef3.Name = "lblNumDef3"
        Me.lblNumDef3.Size = New System.Drawing.Size(26, 26)
        Me.lblNumDef3.TabIndex = 154
        Me.lblNumDef3.Text = "3"
        Me.lblNumDef3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNumDef5
        '
        Me.lblNumDef5.BackColor = System.Drawing.Color.Transparent
        Me.lblNumDef5.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumDef5.ForeColor = System.Drawing.Color.Ivory
        Me.lblNumDef5.Location = New System.Drawing.Point(439, 198)
        Me.lblNumDef5.Name = "lblNumDef5"
        Me.lblNumDef5.Size = New System.Drawing.Size(26, 26)
        Me.lblNumDef5.TabIndex = 155
        Me.lblNumDef5.Text = "5"
        Me.lblNumDef5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWordCount
        '
        Me.lblWordCount.BackColor = System.Drawing.Color.Transparent
        Me.lblWordCount.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWordCount.ForeColor = System.Drawing.Color.Gold
        Me.lblWordCount.Location = New System.Drawing.Point(365, 193)
        Me.lblWordCount.Name = "lblWordCount"
        Me.lblWordCount.Size = New System.Drawing.Size(39, 13)
        Me.lblWordCount.TabIndex = 156
        Me.lblWordCount.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblWordCount.UseMnemonic = False
        '
        'frmMain
        '
        Me.AutoScale = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(8, 16)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlAbout)
        Me.Controls.Add(Me.lblNumDef5)
        Me.Controls.Add(Me.lblNumDef3)
        Me.Controls.Add(Me.lblNumDef2)
        Me.Controls.Add(Me.lblNumDef1)
        Me.Controls.Add(Me.lblMisc)
        Me.Controls.Add(Me.lblRhyme)
        Me.Controls.Add(Me.lblThesaurus)
        Me.Controls.Add(Me.lblDisplayFirstLetter)
        Me.Controls.Add(Me.lblDisplayNumOfLetters)
        Me.Controls.Add(Me.lblFirstLetter)
        Me.Controls.Add(Me.lblMinimize)
        Me.Controls.Add(Me.lblShowMe)
        Me.Controls.Add(Me.lblPeople)
        Me.Controls.Add(Me.lblRandom)
        Me.Controls.Add(Me.lblMusic)
        Me.Controls.Add(Me.lblFood)
        Me.Controls.Add(Me.lblScience)
        Me.Controls.Add(Me.lblLegal)
        Me.Controls.Add(Me.lblNature)
        Me.Controls.Add(Me.lblAnimal)
        Me.Controls.Add(Me.lblEmotion)
        Me.Controls.Add(Me.lblMilitary)
        Me.Controls.Add(Me.lblReligion)
        Me.Controls.Add(Me.lblMedical)
        Me.Controls.Add(Me.lblHardware)
        Me.Controls.Add(Me.lblThings)
        Me.Controls.Add(Me.lblPlaces)
        Me.Controls.Add(Me.lblNames)
        Me.Controls.Add(Me.lblNouns)
        Me.Controls.Add(Me.lblVerbs)
        Me.Controls.Add(Me.lblAdjectives)
        Me.Controls.Add(Me.lblAdverbs)
        Me.Controls.Add(Me.lblThumbBot)
        Me.Controls.Add(Me.lblThumbTop)
        Me.Controls.Add(Me.pnlScroll)
        Me.Controls.Add(Me.lblHint)
        Me.Controls.Add(Me.lblLookup)
        Me.Controls.Add(Me.lblAbout)
        Me.Controls.Add(Me.lblHelp)
        Me.Controls.Add(Me.lblDefinition)
        Me.Controls.Add(Me.pnlDefinition)
        Me.Controls.Add(Me.lblClose)
        Me.Controls.Add(Me.lblSearch)
        Me.Controls.Add(Me.lblUserResult)
        Me.Controls.Add(Me.txtUserWord)
        Me.Controls.Add(Me.lblLeterHint)
        Me.Controls.Add(Me.lblRelation)
        Me.Controls.Add(Me.lblWordCount)
        Me.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WordsWorth"
        Me.TransparencyKey = System.Drawing.Color.Red
        Me.pnlDefinition.ResumeLayout(False)
        Me.pnlScroll.ResumeLayout(False)
        Me.pnlAbout.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
