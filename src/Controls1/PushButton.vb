' Controls1.PushButton: a button that shows one of the built-in pictures and carries the
' action settings (ButtonType, File, Report, FileFilter) that the report engine acts on.
Namespace Global.Controls1

    ''' <summary>
    ''' ButtonType, File, Report and FileFilter are only stored here; nothing in this class reads
    ''' them.
    ''' </summary>
    Public Class PushButton
        Inherits System.Windows.Forms.Button

        ''' <summary>
        ''' Members after None count up from 0 in the order listed, so inserting or reordering
        ''' members changes the stored numbers of those that follow.
        ''' </summary>
        Public Enum ePicture
            None = 0
            Back
            Browse
            Button_24x24_Green
            Button_24x24_Red
            Cancel
            clsNone
            Datei
            [Default]
            Delete
            Delete_24
            EinKlein
            Empty
            Ende
            ePbEmpty
            [Erase]
            Erroricon
            find
            Folder
            FolderOpen
            Forward
            Generic
            GREEN
            Help
            Index_Ascending
            Info
            InfoPicture
            Information
            killcell
            Loeschen
            Neue_Seite
            No
            NoPicture
            Normal
            [Nothing]
            Null
            OK
            Open
            Openbasic
            OpenFile
            PbDefault
            PICTURE_BEARBEITEN
            PICTURE_INFORMATION
            PICTURE_NONE
            PictureOK
            PictureRead
            Plus
            Question_Mark
            RED
            Reset
            Search
            Senden
            Speichern
            Standard
            Standard_None
            Standard_Search
            Suchen
            Tip_entfernen
            Tip_hinzu
            Twain
            Ueberpruefen
            Undefined
            User
            UserdefindPicture
            Warnicon
        End Enum

        ''' <summary>
        ''' Same numbering rule; None is 0, so a new button has ButtonType None.
        ''' </summary>
        Public Enum eButtonType
            None = 0
            ApplicationExit
            BasicButton
            BtDefault
            btImage
            Button
            Button_Default
            BUTTON_NORMAL
            BUTTON_PUSH
            CancelButton
            CancelDraw
            Clickbutton
            CloseSubreport
            clsStandard
            CommandButton
            Common
            CustomPushButton
            [Default]
            Delete
            Dialogkopf_Standart
            [Exit]
            Form
            Generell
            Generic
            LINK
            LoadSubreport
            NewData
            NewObject
            NextTabItem_Report
            NoBorder
            NoEffect
            Normal
            NoTextNoBitmap
            OK
            OpenFile
            OpenReport
            PreviousTabItem_Report
            PrintReport
            PushButton
            Question
            SearchDataForSameContent
            Standard
            StandardBtn
            StandardButton
            tbutRegularSize
            Text
            Undefined
            WindowsButton
            WriteAllDataAndCloseApplication
            WriteAllDataAndCloseReport
            WriteData
            WriteDataAndNew
            WriteDataAndNewHoldData
            WriteDataAndNewHoldDataAndSave
        End Enum

        ''' <summary>
        ''' Standard is 0 and the other members follow in the order listed.
        ''' </summary>
        Public Enum eValence
            Standard = 0
            Green
            Neutral
            Normal
            Regular
            Unchecked
            UP
        End Enum
        Public Enum eValenceType
            None = 0
        End Enum
        Public Enum eButtonValence
            Standard = 0
        End Enum
        Public Enum eValnce
            Standard = 0
        End Enum

        Public Property Code As String
        Public Property OldName As String
        Public Property Editable As Boolean
        Public Property ReducedEditable As Boolean
        Public Property TextOnlyEditable As Boolean
        Public Property Mark As Boolean
        Public Property FitToGrid As Boolean
        Public Property FitToGridSize As Point
        Public Property FixLanguage As Boolean
        Public Property HelpKeyword As String
        Public Property HelpNamespace As String
        Public Property HelpString As String
        Public Property HelpNavigator As HelpNavigator
        Public Property ShowHelp As Boolean
        Private sToolTipText As String
        Public Property ToolTipText As String
            Get
                Return sToolTipText
            End Get
            Set(value As String)
                sToolTipText = value
                ' The text is stored before ShowToolTipText runs, so the getter returns the last
                ' text set whatever that call does.
                ShowToolTipText(Me, value)
            End Set
        End Property
        Public Property TransparentColor As String
        ''' <summary>
        ''' A plain Integer, so any number is stored; the valence enums above are not used by this
        ''' property.
        ''' </summary>
        Public Property Valence As Integer
        Public Property ButtonType As eButtonType
        Public Property File As String
        Public Property Report As String
        Public Property FileFilter As String

        ''' <summary>
        ''' Starts as 0, that is None, so a new button shows no picture until Picture is set.
        ''' </summary>
        Private ePictureShown As ePicture
        ''' <summary>
        ''' Kept apart from Image so it survives while another picture is shown and returns when
        ''' UserdefindPicture is chosen again.
        ''' </summary>
        Private oUserdefindPicture As Image

        ''' <summary>The picture the button shows; the built-in pictures are blank placeholders.</summary>
        Public Property Picture As ePicture
            Get
                Return ePictureShown
            End Get
            Set(value As ePicture)
                ePictureShown = value
                ' Each assignment redraws, even with an unchanged value.
                ShowPicture()
            End Set
        End Property

        Public Property UserdefindPicture As Image
            Get
                Return oUserdefindPicture
            End Get
            Set(value As Image)
                oUserdefindPicture = value
                ' While another picture is shown the image is only stored, to appear once Picture
                ' is set to UserdefindPicture.
                If ePictureShown = ePicture.UserdefindPicture Then ShowPicture()
            End Set
        End Property

        Private Sub ShowPicture()
            Select Case ePictureShown
                ' These ten members all mean no picture and clear Image.
                Case ePicture.None, ePicture.clsNone, ePicture.Empty, ePicture.ePbEmpty, ePicture.NoPicture, ePicture.Nothing,
                     ePicture.Null, ePicture.PICTURE_NONE, ePicture.Standard_None, ePicture.Undefined
                    Me.Image = Nothing
                Case ePicture.UserdefindPicture
                    ' May be Nothing when no user picture was given, leaving the button without a
                    ' picture.
                    Me.Image = oUserdefindPicture
                Case Else
                    ' Each remaining member takes its image from BlankPicture.
                    Me.Image = BlankPicture()
            End Select
        End Sub
    End Class

End Namespace
