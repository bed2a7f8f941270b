' Declares the fields, constants and Win32 imports that the main word-list form's code relies on.
' The fields hold the form's labels and text boxes, its button images, two string buffers for
' rhyme results and their counters, and flags for the help and rhyme modes. Each word-list
' category has four descending size constants, A to D, and a numeric category code. Scrolling goes
' through PostMessageA, which sends WM_VSCROLL requests to a control's handle, and GetScrollInfo,
' which reads the scroll state back.
Imports System.Data.SqlClient
Imports System.Threading
Imports WWDevCOM

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblScience As System.Windows.Forms.Label
    Friend WithEvents lblFood As System.Windows.Forms.Label
    Friend WithEvents lblNature As System.Windows.Forms.Label
    Friend WithEvents lblMusic As System.Windows.Forms.Label
    Friend WithEvents lblRandom As System.Windows.Forms.Label
    Friend WithEvents lblPeople As System.Windows.Forms.Label
    Friend WithEvents lblAnimal As System.Windows.Forms.Label
    Friend WithEvents lblLookup As System.Windows.Forms.Label
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents lblHint As System.Windows.Forms.Label
    Friend WithEvents txtDefinition As System.Windows.Forms.RichTextBox
    Friend WithEvents lblEmotion As System.Windows.Forms.Label
    Friend WithEvents lblAbout As System.Windows.Forms.Label
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents lblUserResult As System.Windows.Forms.Label
    Friend WithEvents lblMilitary As System.Windows.Forms.Label
    Friend WithEvents lblDefinition As System.Windows.Forms.Label
    Friend WithEvents lblClose As System.Windows.Forms.Label
    Friend WithEvents pnlDefinition As System.Windows.Forms.Panel
    Friend WithEvents lblReligion As System.Windows.Forms.Label
    Friend WithEvents txtUserWord As System.Windows.Forms.TextBox
    Friend WithEvents lblMedical As System.Windows.Forms.Label
    Friend WithEvents lblHardware As System.Windows.Forms.Label
    Friend WithEvents lblThings As System.Windows.Forms.Label
    Friend WithEvents lblPlaces As System.Windows.Forms.Label
    Friend WithEvents lblNames As System.Windows.Forms.Label
    Friend WithEvents lblNouns As System.Windows.Forms.Label
    Friend WithEvents lblVerbs As System.Windows.Forms.Label
    Friend WithEvents lblAdjectives As System.Windows.Forms.Label
    Friend WithEvents lblAdverbs As System.Windows.Forms.Label
    Friend WithEvents pnlScroll As System.Windows.Forms.Panel
    Friend WithEvents lblThumbTop As System.Windows.Forms.Label
    Friend WithEvents lblLegal As System.Windows.Forms.Label

    ''' <summary>
    ''' Designer container; Dispose releases it only when disposing is true.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' All five start at zero because VB initialises Integer fields to 0.
    ''' </summary>
    Dim Xpos, Ypos, PageYpos, Lscroll, Flash As Integer
    ''' <summary>
    ''' Holds the 14 images that form load reads, indexes 0 to 13.
    ''' </summary>
    Dim Button(13) As Bitmap
    ''' <summary>
    ''' VB bounds are inclusive, so each buffer has 5001 slots, indexes 0 to 5000.
    ''' </summary>
    Dim AllPerfect(5000) As String
    Dim AllNearPerfect(5000) As String
    ''' <summary>
    ''' Counts how many AllPerfect slots are filled, so readers should stop at this count rather
    ''' than scan to the array's end.
    ''' </summary>
    Dim TotalPerfect As Integer = 0
    Dim TotalNearPerfect As Integer = 0
    Dim HasBeenRhymed As Boolean
    Dim HelpIsOn As Boolean
    Dim RhymeIsOn As Boolean
    'Counting each table
    'Adverbs
    Const ListAdverbsA = 4667
    Const ListAdverbsB = 1461
    Const ListAdverbsC = 599
    Const ListAdverbsD = 226
    'Verbs
    Const ListVerbsA = 13045
    Const ListVerbsB = 9106
    Const ListVerbsC = 6111
    Const ListVerbsD = 3140
    'Adjectives
    Const ListAdjectivesA = 19561
    Const ListAdjectivesB = 7823
    Const ListAdjectivesC = 3657
    Const ListAdjectivesD = 1436
    'Nouns
    Const ListNounsA = 84022
    Const ListNounsB = 21292
    Const ListNounsC = 9608
    Const ListNounsD = 3788
    'People
    Const ListPeopleA = 8506
    Const ListPeopleB = 2896
    Const ListPeopleC = 1239
    Const ListPeopleD = 417
    'Names
    Const ListNamesA = 3603
    Const ListNamesB = 828
    Const ListNamesC = 303
    Const ListNamesD = 99
    'Places
    Const ListPlacesA = 2765
    Const ListPlacesB = 463
    Const ListPlacesC = 128
    Const ListPlacesD = 25
    'Things
    Const ListThingsA = 2306
    Const ListThingsB = 685
    Const ListThingsC = 333
    Const ListThingsD = 134
    'Hardware
    Const ListHardwareA = 8900
    Const ListHardwareB = 1935
    Const ListHardwareC = 867
    Const ListHardwareD = 331
    'Medical
    Const ListMedicalA = 3906
    Const ListMedicalB = 533
    Const ListMedicalC = 209
    Const ListMedicalD = 63
    'Religion
    Const ListReligionA = 1657
    Const ListReligionB = 523
    Const ListReligionD = 33
    'Military
    Const ListMilitaryA = 1332
    Const ListMilitaryB = 393
    Const ListMilitaryC = 166
    Const ListMilitaryD = 60
    'Emotion
    Const ListEmotionA = 959
    Const ListEmotionB = 476
    Const ListEmotionC = 269
    Const ListEmotionD = 98
    'Animal
    Const ListAnimalA = 3885
    Const ListAnimalB = 441
    Const ListAnimalC = 106
    Const ListAnimalD = 21
    'Nature
    Const ListNatureA = 3675
    Const ListNatureB = 621
    Const ListNatureC = 138
    Const ListNatureD = 18
    'Legal
    Const ListLegalA = 805
    Const ListLegalB = 209
    Const ListLegalC = 75
    Const ListLegalD = 27
    'Science
    Const ListScienceA = 9735
    Const ListScienceB = 1933
    Const ListScienceC = 639
    Const ListScienceD = 146
    'Food
    Const ListFoodA = 2475
    Const ListFoodB = 731
    Const ListFoodC = 278
    Const ListFoodD = 88
    'Music
    Const ListMusicA = 1232
    Const ListMusicB = 418
    Const ListMusicC = 268
    Const ListMusicD = 110
    'Crap
    'Categories
    Const Random = 0
    Const Adverbs = 1
    Const Verbs = 2
    Const Adjectives = 3
    Const Nouns = 4
    Const People = 5
    Const Names = 6
    Const Places = 7
    Const Things = 8
    Const Hardware = 9
    Const Medical = 10
    Const Military = 12
    Const Animal = 14
    Const Nature = 15
    Const Legal = 16
    Const Science = 17
    Const Food = 18
    Const Music = 20
    Dim IsScrollLineOn As Boolean

#Region " PostMessage "
    ''' <summary>
    ''' Posts the message to the window's queue and returns without waiting, so the scroll happens
    ''' later, after the current handler finishes.
    ''' </summary>
    Private Declare Function PostMessageA Lib "user32.dll" (ByVal hwnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Boolean

    ''' <summary>
    ''' A WM_VSCROLL message with one of the SB_ values below as wParam asks the target to scroll
    ''' one line or one page up or down, or to move to a thumb position.
    ''' </summary>
    Public Const WM_VSCROLL = &H115
    Public Const SB_LINEUP = 0
    Public Const SB_LINEDOWN = 1
    Public Const SB_PAGEUP = 2
    Public Const SB_PAGEDOWN = 3
    Public Const SB_THUMBPOSITION = 4

    Public Const SIF_RANGE = &H1
    Public Const SIF_PAGE = &H2
    Public Const SIF_POS = &H4
    Public Const SIF_TRACKPOS = &H10
    ''' <summary>
    ''' Works out to 1 Or 2 Or 4 Or &amp;H10 = &amp;H17, asking for range, page, position and track
    ''' position together.
    ''' </summary>
    Public Const SIF_ALL = (SIF_RANGE Or SIF_PAGE Or SIF_POS Or SIF_TRACKPOS)

    Public Const SBS_VERT = &H1

    ''' <summary>
    ''' Holds one of the codes below. The four scroll codes sit one above the matching SB_ values,
    ''' so ScrollLineUp is 1 while SB_LINEUP is 0, and they can't be passed as wParam without
    ''' mapping.
    ''' </summary>
    Dim WhichScroll As Integer
    Const ScrollLineUp As Integer = 1
    Const ScrollLineDown As Integer = 2
    Const ScrollPageUp As Integer = 3
    Const ScrollPageDown As Integer = 4
    Const FlashLight As Integer = 5
    Const TryAgain As Integer = 6
    Const WordSearch As Integer = 7
#End Region

    ''' <summary>
    ''' InitializeComponent must run first, because it creates the WithEvents controls above; until
    ''' then those fields are Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The components container is disposed only when disposing is true, not on the finalizer path,
    ''' and the base form's Dispose runs in both cases.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' Windows writes the scroll values into the structure passed by reference, and the SIF_ flags
    ''' set in it choose which values are returned.
    ''' </summary>
    Private Declare Function GetScrollInfo Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal nBar As Integer, ByRef LPSCROLLINFO As ScrollInfo) As Integer

End Class
