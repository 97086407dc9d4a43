''' <summary>
''' A pop-up notice over the tray corner of the screen: a borderless topmost window that draws a
''' title and a text in their rectangles on a background bitmap, appears, stays and hides again.
''' </summary>
Public Class TaskBarNotifier
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' States follow in this order on timer ticks; only hiding the form returns to Hidden, and
    ''' ReShowOnMouseOver can send Disappearing back to Appearing.
    ''' </summary>
    Private Enum TaskbarStates
        Hidden
        Appearing
        Visible
        Disappearing
    End Enum

    ''' <summary>
    ''' Both rectangles are in client coordinates over the background bitmap, and the title and the
    ''' text are each drawn only inside their own.
    ''' </summary>
    Public TitleRectangle As New Rectangle(60, 20, 120, 25)
    Public TextRectangle As New Rectangle(5, 65, 175, 75)
    Public NormalTitleFont As New Font("Tahoma", 8)
    Public NormalContentFont As New Font("Tahoma", 8)
    Public NormalTitleColor As Color = Color.Black
    Public NormalContentColor As Color = Color.Black
    Public CloseButtonClickEnabled As Boolean = True
    Public TitleClickEnabled As Boolean
    Public TextClickEnabled As Boolean
    Public DrawTextFocusRect As Boolean
    ''' <summary>
    ''' With the pointer over the window, Visible does not end; with ReShowOnMouseOver set as well,
    ''' a fading window fades in again.
    ''' </summary>
    Public KeepVisibleOnMouseOver As Boolean = True
    Public ReShowOnMouseOver As Boolean

    Private BackgroundBitmap As Bitmap
    Private CloseBitmap As Bitmap
    Private CloseBitmapLocation As Point
    Private strTitle As String = ""
    Private strText As String = ""
    Private TaskbarState As TaskbarStates = TaskbarStates.Hidden
    ''' <summary>
    ''' Durations in milliseconds for fading in, staying and fading out, and the tick count at which
    ''' the current state began.
    ''' </summary>
    Private iShow, iStay, iHide, iStarted As Integer
    Private bMouseOver As Boolean
    Private WithEvents tmrAnimation As New System.Windows.Forms.Timer

    Public Sub New()
        MyBase.New()
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        tmrAnimation.Interval = 10
    End Sub

    Public ReadOnly Property TitleText() As String
        Get
            Return strTitle
        End Get
    End Property

    Public ReadOnly Property ContentText() As String
        Get
            Return strText
        End Get
    End Property

    ''' <summary>
    ''' Returning True keeps the notice from taking focus from the window the user is working in.
    ''' </summary>
    Protected Overrides ReadOnly Property ShowWithoutActivation() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Sub SetBackgroundBitmap(ByVal strFilename As String, ByVal TransparencyColor As Color)
        SetBackgroundBitmap(New Bitmap(strFilename), TransparencyColor)
    End Sub

    Public Sub SetBackgroundBitmap(ByVal Image As Image, ByVal TransparencyColor As Color)
        ' A copy is kept, and the form takes the bitmap's size; pixels of TransparencyColor become
        ' see-through, which gives the window the bitmap's outline.
        BackgroundBitmap = New Bitmap(Image)
        Me.Size = BackgroundBitmap.Size
        Me.TransparencyKey = TransparencyColor
    End Sub

    Public Sub SetCloseBitmap(ByVal strFilename As String, ByVal TransparencyColor As Color, ByVal Position As Point)
        SetCloseBitmap(New Bitmap(strFilename), TransparencyColor, Position)
    End Sub

    Public Sub SetCloseBitmap(ByVal Image As Image, ByVal TransparencyColor As Color, ByVal Position As Point)
        CloseBitmap = New Bitmap(Image)
        ' Only the close bitmap is made transparent itself, because it is drawn over the
        ' background rather than shown as the window.
        CloseBitmap.MakeTransparent(TransparencyColor)
        CloseBitmapLocation = Position
    End Sub

    Public Overloads Sub Show(ByVal Title As String, ByVal Text As String, ByVal TimeToShow As Integer, ByVal TimeToStay As Integer, ByVal TimeToHide As Integer)
        strTitle = Title
        strText = Text
        iShow = TimeToShow
        iStay = TimeToStay
        iHide = TimeToHide
        Dim WorkingArea As Rectangle = Screen.PrimaryScreen.WorkingArea
        ' The window is placed by its current size at the bottom-right of the primary screen's
        ' working area, so the background bitmap should be set before Show.
        Me.Location = New Point(WorkingArea.Right - Me.Width, WorkingArea.Bottom - Me.Height)
        ' Opacity is zero before the base Show, so the window never flashes fully opaque.
        Me.Opacity = 0
        TaskbarState = TaskbarStates.Appearing
        iStarted = Environment.TickCount
        MyBase.Show()
        Me.Invalidate()
        tmrAnimation.Start()
    End Sub

    Private Sub tmrAnimation_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrAnimation.Tick
        Dim Elapsed As Integer = Environment.TickCount - iStarted
        Select Case TaskbarState
            Case TaskbarStates.Appearing
                ' Elapsed counts from the start of the current state. Example: iShow 500 and
                ' Elapsed 250 give opacity 0.5; Max with 1 avoids dividing by zero when TimeToShow
                ' is 0.
                Me.Opacity = Math.Min(1.0, Elapsed / Math.Max(iShow, 1))
                If Elapsed >= iShow Then NextState(TaskbarStates.Visible)
            Case TaskbarStates.Visible
                ' Elapsed keeps growing while the pointer rests on the window, so leaving after
                ' the stay time has passed starts the fade on the next tick.
                If Elapsed >= iStay AndAlso Not (bMouseOver And KeepVisibleOnMouseOver) Then NextState(TaskbarStates.Disappearing)
            Case TaskbarStates.Disappearing
                If bMouseOver And ReShowOnMouseOver Then
                    NextState(TaskbarStates.Appearing)
                Else
                    ' Example: iHide 500 and Elapsed 100 give opacity 0.8; at 500 the window is
                    ' hidden, which stops the animation through VisibleChanged.
                    Me.Opacity = Math.Max(0.0, 1 - Elapsed / Math.Max(iHide, 1))
                    If Elapsed >= iHide Then Me.Hide()
                End If
        End Select
    End Sub

    Private Sub NextState(ByVal State As TaskbarStates)
        TaskbarState = State
        iStarted = Environment.TickCount
    End Sub

    Private Sub TaskBarNotifier_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.VisibleChanged
        ' Hiding by the close button and hiding at the end of the fade both stop the timer and
        ' reset the state here.
        If Not Me.Visible Then
            tmrAnimation.Stop()
            TaskbarState = TaskbarStates.Hidden
        End If
    End Sub

    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        MyBase.OnMouseEnter(e)
        bMouseOver = True
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        MyBase.OnMouseLeave(e)
        bMouseOver = False
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        ' The click counts only when the button is released inside the close bitmap's rectangle at
        ' its set position.
        If CloseButtonClickEnabled AndAlso CloseBitmap IsNot Nothing AndAlso New Rectangle(CloseBitmapLocation, CloseBitmap.Size).Contains(e.Location) Then
            Me.Hide()
        End If
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        If BackgroundBitmap Is Nothing Then
            MyBase.OnPaintBackground(e)
        Else
            e.Graphics.DrawImage(BackgroundBitmap, 0, 0, BackgroundBitmap.Width, BackgroundBitmap.Height)
        End If
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If CloseBitmap IsNot Nothing Then e.Graphics.DrawImage(CloseBitmap, CloseBitmapLocation.X, CloseBitmapLocation.Y, CloseBitmap.Width, CloseBitmap.Height)
        Dim Format As New StringFormat
        ' EllipsisWord cuts at a word boundary and adds an ellipsis when the text does not fit its
        ' rectangle.
        Format.Trimming = StringTrimming.EllipsisWord
        Using Brush As New SolidBrush(NormalTitleColor)
            e.Graphics.DrawString(strTitle, NormalTitleFont, Brush, TitleRectangle, Format)
        End Using
        Using Brush As New SolidBrush(NormalContentColor)
            e.Graphics.DrawString(strText, NormalContentFont, Brush, TextRectangle, Format)
        End Using
        If DrawTextFocusRect Then ControlPaint.DrawFocusRectangle(e.Graphics, TextRectangle)
    End Sub

End Class
