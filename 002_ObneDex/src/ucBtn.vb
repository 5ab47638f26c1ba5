''' <summary>
''' A user control that works as an image button. Three bitmaps passed to the constructor give its
''' normal, hover and pressed looks, and mouse events swap them into BackgroundImage. Size and
''' location are copied from another object at construction but only applied when the control loads.
''' Pressing the mouse shows the pressed bitmap and raises btn_Click with the control's Name, so one
''' handler can tell buttons apart. When prIsRbn is true, hover and leave stop changing the image,
''' so the look is left to SetNormalState and SetActiveState. The Paint handler draws the text, and
''' it repaints when prText, the font or the reading direction change.
''' </summary>
Public Class ucBtn
    Private myActiveBitmap As Bitmap
    Private myHoverBitmap As Bitmap
    Private myNormalBitmap As Bitmap
    Private myArrowBitmap As Bitmap
    Private myIsRbn As Boolean = False
    Private myIsDuplicate As Boolean = False
    Private AfterLoad As Boolean
    Private myTextAlign As ContentAlignment = System.Drawing.ContentAlignment.MiddleCenter
    ''' <summary>
    ''' Holds the location and size captured in the constructor until Load applies them.
    ''' </summary>
    Private myRect As Rectangle
    Public Event btn_Click(ByVal NameStr As String)
    Public Event btn_Leave(ByVal NameStr As String, ByVal ONorOff As Boolean)
    Private OnPress As Boolean = False
    Private OffPress As Boolean = False

    Public Property prIsDuplicate() As Boolean
        Get
            Return myIsDuplicate
        End Get
        Set(ByVal val As Boolean)
            myIsDuplicate = val
        End Set
    End Property

    Public Property prIsRbn() As Boolean
        Get
            Return myIsRbn
        End Get
        Set(ByVal val As Boolean)
            myIsRbn = val
        End Set
    End Property

    Public Property prTextAlign() As ContentAlignment
        Get
            Return myTextAlign
        End Get
        Set(ByVal val As ContentAlignment)
            myTextAlign = val
        End Set
    End Property
    Public Property prText() As Object
        Get
            Return Me.Text
        End Get
        Set(ByVal val As Object)
            Me.Text = val
            ' Refresh makes Paint redraw the new text at once.
            Me.Refresh()
        End Set
    End Property
    Public Property prActiveBitmap() As Bitmap
        Get
            Return myActiveBitmap
        End Get
        Set(ByVal value As Bitmap)
            myActiveBitmap = value
        End Set
    End Property

    Public Property prHoverBitmap() As Bitmap
        Get
            Return myHoverBitmap
        End Get
        Set(ByVal value As Bitmap)
            myHoverBitmap = value
        End Set
    End Property

    Public Property prNormalBitmap() As Bitmap
        Get
            Return myNormalBitmap
        End Get
        Set(ByVal value As Bitmap)
            myNormalBitmap = value
            ' Unlike the hover and active setters, this one shows the new bitmap right away.
            Me.BackgroundImage = myNormalBitmap
        End Set
    End Property
    ''' <summary>
    ''' ObjForSizeAndLocation is read late-bound, so any object with Location and Size properties
    ''' works, and one without them fails at run time.
    ''' </summary>
    Public Sub New(ByVal NormalBitmap As Bitmap, ByVal HoverBitmap As Bitmap, ByVal ActiveBitmap As Bitmap, ByVal ObjForSizeAndLocation As Object)


        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        myRect.Location = ObjForSizeAndLocation.Location
        myRect.Size = ObjForSizeAndLocation.size
        myNormalBitmap = NormalBitmap
        myHoverBitmap = HoverBitmap
        myActiveBitmap = ActiveBitmap
        Me.BackgroundImage = myNormalBitmap
        ' ImageLayout.None draws the bitmap at its own size from the top-left corner, with no
        ' stretching or tiling.
        Me.BackgroundImageLayout = ImageLayout.None
    End Sub

    Private Sub ucBtn_FontChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.FontChanged
        ' Repaint so the text is measured and drawn again with the new font.
        Me.Refresh()
    End Sub

    Private Sub ucBtn_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Size = myRect.Size
        Me.Location = myRect.Location
        AfterLoad = True

    End Sub

    Private Sub ucBtn_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick

    End Sub

    Private Sub me_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseHover
        ' Without a hover bitmap, the current image stays as it is.
        If prHoverBitmap Is Nothing Then Return

        If Not myIsRbn Then
            Me.BackgroundImage = prHoverBitmap
        End If
    End Sub

    Private Sub me_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        ' In radio mode, an image set by SetNormalState or SetActiveState survives the pointer
        ' leaving.
        If Not myIsRbn Then
            Me.BackgroundImage = prNormalBitmap
        End If
    End Sub
    Public Sub SetNormalState()
        Me.BackgroundImage = prNormalBitmap
    End Sub

    Public Sub SetActiveState()
        Me.BackgroundImage = prActiveBitmap
    End Sub

    Private Sub me_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' This ignores prIsRbn, so releasing the mouse shows the hover bitmap even in radio mode.
        If Not prHoverBitmap Is Nothing Then
            Me.BackgroundImage = prHoverBitmap
        End If


    End Sub

    Private Sub me_Down(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' The event fires on press, not on release, so btn_Click is raised even if the pointer
        ' leaves before the button is let go.
        Me.BackgroundImage = prActiveBitmap
        OnPress = True
        RaiseEvent btn_Click(Me.Name)

    End Sub

    Private Sub me_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim mystringformat As New StringFormat
        If Me.RightToLeft = Windows.Forms.RightToLeft.Yes Then
            mystringformat.FormatFlags = StringFormatFlags.DirectionRightToLeft
        Else
            mystringformat.FormatFlags = 0
        End If


        ' Sets the horizontal anchor: 4 px in for left alignments, the middle for centre, 4 px
        ' from the right edge for right. StringAlignment then places the text against that point.
        ' For a width of 100 and MiddleRight, x is 96 and the text ends there. For any other
        ' alignment value, x stays 0.
        Dim mypointf As Single
        Select Case myTextAlign
            Case ContentAlignment.TopLeft, ContentAlignment.MiddleLeft, ContentAlignment.BottomLeft

                mystringformat.Alignment = StringAlignment.Near
                mypointf = 4
            Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter

                mypointf = sender.width / 2
                mystringformat.Alignment = StringAlignment.Center
            Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight

                mystringformat.Alignment = StringAlignment.Far
                mypointf = sender.width - 4
        End Select
        Dim myheight As Single = Me.Height
        Dim mywidth As Single

        Dim txtpoint As SizeF
        txtpoint = e.Graphics.MeasureString("A", Me.Font)
        ' The vertical part of myTextAlign is ignored, and the text is always centred on the
        ' height of a measured "A", raised by 1 px. For a Height of 30 and a measured height of
        ' 13, y is (30 - 13) / 2 - 1 = 7.5 before it becomes an integer Point coordinate.
        myheight = (myheight - txtpoint.Height) / 2 - 1

        Using mybrush As New SolidBrush(Me.ForeColor)
            e.Graphics.DrawString(Me.Text, Me.Font, mybrush, New Point(mypointf, myheight), mystringformat)
        End Using
        ' The StringFormat is not in a Using block, so it is disposed here by hand.
        mystringformat.Dispose()
    End Sub


    Private Sub ucBtn_RightToLeftChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.RightToLeftChanged
        ' Repaint so Paint picks up the new direction flag.
        Me.Refresh()
    End Sub

    Private Sub ucBtn_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dim SS = Me.Size

    End Sub

    Private Sub ucBtn_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        ' The press flags are cleared each time the pointer enters.
        OnPress = False
        OffPress = False
    End Sub
End Class
