' Stand-in for the BorderContainer control, which no package registry serves. It is a plain
' container written from the designers' calls: it holds child controls, paints a header with
' HeaderImage and BorderDetails.HeaderDetails.Text over HeaderHeight pixels, and fills its body and
' header with the colours given as "r, g, b" strings. The gradient modes, CollapsePanel,
' AllowResize and OpenRectangle only keep the values they are given.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace BorderContainer

    Public Class BorderContainer
        Inherits Panel

        Private _HeaderImage As Image

        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property BorderDetails As New BorderDetailClass(Me)
        Public ReadOnly Property CollapsePanel As New Panel
        Public Property AllowResize As Boolean
        Public Property OpenRectangle As Rectangle

        Public Property HeaderImage As Image
            Get
                Return _HeaderImage
            End Get
            Set(value As Image)
                _HeaderImage = value
                Invalidate()
            End Set
        End Property

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim body = ClientRectangle
            If body.Width <= 0 OrElse body.Height <= 0 Then Return
            Dim d = BorderDetails
            Using brush As New LinearGradientBrush(body, ParseColor(d.bgColorBegin, BackColor), ParseColor(d.bgColorEnd, BackColor), LinearGradientMode.Vertical)
                e.Graphics.FillRectangle(brush, body)
            End Using
            Dim h = d.HeaderDetails
            Dim header As New Rectangle(0, 0, Width, Math.Min(h.HeaderHeight, Height))
            If header.Height > 0 Then
                Using brush As New LinearGradientBrush(header, ParseColor(h.bgColorBegin, BackColor), ParseColor(h.bgColorEnd, BackColor), LinearGradientMode.Vertical)
                    e.Graphics.FillRectangle(brush, header)
                End Using
                Dim x = 4
                If _HeaderImage IsNot Nothing Then
                    Dim side = Math.Min(header.Height - 4, _HeaderImage.Height)
                    e.Graphics.DrawImage(_HeaderImage, 4, (header.Height - side) \ 2, side * _HeaderImage.Width \ Math.Max(1, _HeaderImage.Height), side)
                    x += side * _HeaderImage.Width \ Math.Max(1, _HeaderImage.Height) + 6
                End If
                TextRenderer.DrawText(e.Graphics, h.Text, Font, New Rectangle(x, 0, Width - x, header.Height), ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            End If
            Using pen As New Pen(Color.Gray)
                e.Graphics.DrawRectangle(pen, 0, 0, Width - 1, Height - 1)
            End Using
            MyBase.OnPaint(e)
        End Sub

        ''' <summary>"r, g, b" (or "r,g,b") to a colour; anything else gives the fallback.</summary>
        Private Shared Function ParseColor(text As String, fallback As Color) As Color
            Dim parts = If(text, "").Split(","c)
            If parts.Length <> 3 Then Return fallback
            Dim rgb(2) As Integer
            For i = 0 To 2
                If Not Integer.TryParse(parts(i).Trim, rgb(i)) Then Return fallback
            Next
            Return Color.FromArgb(rgb(0), rgb(1), rgb(2))
        End Function
    End Class

    <TypeConverter(GetType(ExpandableObjectConverter))>
    Public Class BorderDetailClass

        Public Enum GradientModeType
            Vertical
            Horizontal
            ForwardDiagonal
            FORWARD_DIAGONAL
            DiagonalUpward
            Down
            Arriba_Abajo
            HorizontalCenter
            VerticalCenter
            VerticalBO
            LeftRight
            LeftToRight
            SolidColorGradient
        End Enum

        Private ReadOnly _owner As Control

        Public Sub New(owner As Control)
            _owner = owner
            HeaderDetails = New HeaderDetailClass(owner)
        End Sub

        Public Property bgColorBegin As String = "255, 255, 255"
        Public Property bgColorEnd As String = "255, 255, 255"
        Public Property bgGradientMode As GradientModeType
        Public Property bgGradientPercentage As Single
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
        Public ReadOnly Property HeaderDetails As HeaderDetailClass
    End Class

    <TypeConverter(GetType(ExpandableObjectConverter))>
    Public Class HeaderDetailClass
        Private ReadOnly _owner As Control
        Private _Text As String = ""
        Private _HeaderHeight As Integer = 30

        Public Sub New(owner As Control)
            _owner = owner
        End Sub

        Public ReadOnly Property ActivationMenu As New ContextMenuStrip
        Public Property bgColorBegin As String = "255, 255, 255"
        Public Property bgColorCenter As String = "255, 255, 255"
        Public Property bgColorEnd As String = "255, 255, 255"
        Public Property bgGradientPercentage As Single

        Public Property Text As String
            Get
                Return _Text
            End Get
            Set(value As String)
                _Text = value
                _owner.Invalidate()
            End Set
        End Property

        Public Property HeaderHeight As Integer
            Get
                Return _HeaderHeight
            End Get
            Set(value As Integer)
                _HeaderHeight = value
                _owner.Invalidate()
            End Set
        End Property
    End Class

End Namespace
