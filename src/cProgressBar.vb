Imports System.Drawing.Drawing2D

''' <summary>
''' A progress bar that fills the share Value / Maximum with a gradient of two colours and, with
''' ShowPercent, writes the percentage over it.
''' </summary>
Public Class cProgressBar
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Value is kept between 0 and Maximum as it is set, and every setter repaints the control.
    ''' </summary>
    Private iValue As Integer
    Private iMaximum As Integer = 100
    Private bShowPercent As Boolean
    Private lgmFill As LinearGradientMode = LinearGradientMode.Horizontal
    Private clrFill1 As Color = Color.White
    Private clrFill2 As Color = Color.Green

    Public Sub New()
        MyBase.New()
        ' ResizeRedraw repaints on every resize, so the fill width follows the control's width.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
    End Sub

    Public Property Value() As Integer
        Get
            Return iValue
        End Get
        Set(ByVal Value As Integer)
            ' Example: with Maximum 100, setting 150 stores 100 and setting -5 stores 0.
            iValue = Math.Max(0, Math.Min(Value, iMaximum))
            Me.Invalidate()
        End Set
    End Property

    Public Property Maximum() As Integer
        Get
            Return iMaximum
        End Get
        Set(ByVal Value As Integer)
            iMaximum = Value
            Me.Invalidate()
        End Set
    End Property

    Public Property ShowPercent() As Boolean
        Get
            Return bShowPercent
        End Get
        Set(ByVal Value As Boolean)
            bShowPercent = Value
            Me.Invalidate()
        End Set
    End Property

    Public Property Fill() As LinearGradientMode
        Get
            Return lgmFill
        End Get
        Set(ByVal Value As LinearGradientMode)
            lgmFill = Value
            Me.Invalidate()
        End Set
    End Property

    Public Property Gradient_Fill_1() As Color
        Get
            Return clrFill1
        End Get
        Set(ByVal Value As Color)
            clrFill1 = Value
            Me.Invalidate()
        End Set
    End Property

    Public Property Gradient_Fill_2() As Color
        Get
            Return clrFill2
        End Get
        Set(ByVal Value As Color)
            clrFill2 = Value
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        ' A Maximum of zero or less would divide by zero below, so only the base paint is drawn,
        ' without the percentage.
        If iMaximum <= 0 Then Exit Sub
        ' Example: width 150, Value 1 and Maximum 3 give 150 * 1 / 3 = 50 pixels; the division is
        ' floating point and CInt rounds the result.
        Dim FillWidth As Integer = CInt(Me.ClientSize.Width * iValue / iMaximum)
        ' A gradient brush cannot be built on an empty rectangle, so a zero-width fill or a zero
        ' height draws no bar.
        If FillWidth > 0 AndAlso Me.ClientSize.Height > 0 Then
            Dim FillRectangle As New Rectangle(0, 0, FillWidth, Me.ClientSize.Height)
            ' The brush spans only the filled part, so both colours appear in full at any Value.
            Using Brush As New LinearGradientBrush(FillRectangle, clrFill1, clrFill2, lgmFill)
                e.Graphics.FillRectangle(Brush, FillRectangle)
            End Using
        End If
        If bShowPercent Then
            Dim Format As New StringFormat
            Format.Alignment = StringAlignment.Center
            Format.LineAlignment = StringAlignment.Center
            Using Brush As New SolidBrush(Me.ForeColor)
                ' CInt rounds half to even: Value 1 of Maximum 8 gives 12.5, which is shown as
                ' 12%.
                e.Graphics.DrawString(CStr(CInt(100 * iValue / iMaximum)) & "%", Me.Font, Brush, Me.ClientRectangle, Format)
            End Using
        End If
    End Sub

End Class
