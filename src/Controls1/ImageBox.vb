' Controls1.ImageBox: a picture box that loads a picture file (File), holds a bitmap (Bitmap,
' Clear) and, when allowed, takes pictures by drag and drop or copy and paste (setting the
' change flags that its callers read and reset).
Namespace Global.Controls1

    ''' <summary>
    ''' The picture lives in the base Image, and File, Bitmap, Clear, drag and drop and the keys all
    ''' write that same Image, so the last writer wins; only Clear also resets the file name.
    ''' </summary>
    Public Class ImageBox
        Inherits System.Windows.Forms.PictureBox

        Public Enum ImageSizeType
            sitFree = 0
            PictureBox = 8
        End Enum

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
        Public Property CursorVisible As Boolean
        Public Property DisplayBitmap As Bitmap
        Public Property Original As Bitmap
        Public Property Greyscale As Boolean
        Public Property Invert As Boolean
        Public Property InverseRectangle As Boolean
        Public Property SelectRectangle As Boolean
        Public Property ImageText As String
        Public Property DragDropImageChange As Boolean
        Public Property CopyPasteImageChange As Boolean
        Public Property AllowCopyPaste As Boolean

        ''' <summary>
        ''' Starts as 0, that is sitFree, which matches the base Normal mode until SizeMode is set.
        ''' </summary>
        Private eSizeMode As ImageSizeType
        Private sFile As String

        ''' <summary>sitFree shows the picture at its own size, PictureBox fits it into the box.</summary>
        Public Shadows Property SizeMode As ImageSizeType
            Get
                Return eSizeMode
            End Get
            Set(value As ImageSizeType)
                eSizeMode = value
                ' Only PictureBox maps to Zoom, which scales while keeping the aspect ratio;
                ' sitFree and any other value map to Normal. For example, SizeMode = PictureBox
                ' sets the base SizeMode to Zoom.
                MyBase.SizeMode = If(value = ImageSizeType.PictureBox, PictureBoxSizeMode.Zoom, PictureBoxSizeMode.Normal)
            End Set
        End Property

        ''' <summary>The picture file shown; an empty name or a missing file clears the box.</summary>
        Public Property File As String
            Get
                Return sFile
            End Get
            Set(value As String)
                ' The name is stored before the check, so File returns the given name even when
                ' the file was missing and the box was cleared.
                sFile = value
                If String.IsNullOrEmpty(value) OrElse Not System.IO.File.Exists(value) Then
                    Me.Image = Nothing
                Else
                    ' The file is read whole into memory and decoded there, so it is not held open
                    ' once loaded; an undecodable file throws to the caller.
                    Me.Bitmap = LoadBitmap(System.IO.File.ReadAllBytes(value))
                End If
            End Set
        End Property

        Public Property Bitmap As Bitmap
            Get
                ' TryCast yields Nothing when the box is empty or its Image is not a Bitmap.
                Return TryCast(Me.Image, Bitmap)
            End Get
            Set(value As Bitmap)
                ' Leaves File unchanged, so File can still name an earlier file after a bitmap is
                ' set here.
                Me.Image = value
            End Set
        End Property

        Public Sub Clear()
            Me.Image = Nothing
            ' The change flags are left as they were.
            sFile = ""
        End Sub

        Private Shared Function LoadBitmap(abData As Byte()) As Bitmap
            Using oStream As New System.IO.MemoryStream(abData), oImage As Image = System.Drawing.Image.FromStream(oStream)
                ' GDI+ needs the stream behind Image.FromStream kept open for the image's
                ' lifetime; copying into a new Bitmap detaches the picture, so both the stream and
                ' the decoded image can be disposed by Using.
                Return New System.Drawing.Bitmap(oImage)
            End Using
        End Function

        Public Property AllowDragDrop As Boolean
            Get
                ' Maps straight onto AllowDrop, so WinForms raises drag events only while this is
                ' true.
                Return Me.AllowDrop
            End Get
            Set(value As Boolean)
                Me.AllowDrop = value
            End Set
        End Property

        Protected Overrides Sub OnDragEnter(e As DragEventArgs)
            ' Copy is the only effect set here, and only for a file list or a bitmap while
            ' dropping is allowed.
            If AllowDragDrop AndAlso (e.Data.GetDataPresent(DataFormats.FileDrop) OrElse e.Data.GetDataPresent(DataFormats.Bitmap)) Then
                e.Effect = DragDropEffects.Copy
            End If
            MyBase.OnDragEnter(e)
        End Sub

        Protected Overrides Sub OnDragDrop(e As DragEventArgs)
            ' DragDrop event handlers therefore run before the picture is replaced.
            MyBase.OnDragDrop(e)
            If Not AllowDragDrop Then Return
            Try
                ' A bitmap in the data wins over a file list when both are present.
                If e.Data.GetDataPresent(DataFormats.Bitmap) Then
                    Me.Bitmap = New System.Drawing.Bitmap(CType(e.Data.GetData(DataFormats.Bitmap), Image))
                Else
                    Dim asFiles As String() = CType(e.Data.GetData(DataFormats.FileDrop), String())
                    If asFiles Is Nothing OrElse asFiles.Length = 0 Then Return
                    ' Only the first dropped file is loaded; an empty list returns without setting
                    ' the change flag.
                    Me.Bitmap = LoadBitmap(System.IO.File.ReadAllBytes(asFiles(0)))
                End If
                ' Reached only after the new picture is in place.
                DragDropImageChange = True
            Catch ex As Exception
                ' not a picture: the box keeps its picture
            End Try
        End Sub

        ''' <summary>With AllowCopyPaste, Ctrl+C copies the picture, Ctrl+V pastes one, Del clears it.</summary>
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            ' Taking focus on click lets ProcessCmdKey see the keys, since command keys go to the
            ' focused control first.
            If AllowCopyPaste Then Me.Focus()
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
            If AllowCopyPaste Then
                Select Case keyData
                    ' keyData carries the modifiers, so only exactly Ctrl+C matches; Ctrl+Shift+C
                    ' falls through to the base.
                    Case Keys.Control Or Keys.C
                        If Me.Image IsNot Nothing Then Clipboard.SetImage(Me.Image)
                        ' True marks the key handled even when there was nothing to copy.
                        Return True
                    Case Keys.Control Or Keys.V
                        If Clipboard.ContainsImage Then
                            ' The clipboard image is copied into a new Bitmap; the flag is set
                            ' only when the clipboard held an image.
                            Me.Bitmap = New System.Drawing.Bitmap(Clipboard.GetImage)
                            CopyPasteImageChange = True
                        End If
                        Return True
                    Case Keys.Delete
                        Clear()
                        ' Set even when the box was already empty.
                        CopyPasteImageChange = True
                        Return True
                End Select
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        End Function

        Public Sub New()
            ' A plain PictureBox does not take focus; Selectable and TabStop let it be clicked or
            ' tabbed into so the copy and paste keys reach it.
            Me.SetStyle(ControlStyles.Selectable, True)
            Me.TabStop = True
        End Sub
    End Class

End Namespace
