' Stand-in for the VIBlend WinForms controls, written for this project from how its forms use
' them: a Label that can show its text turned by RotationAngle (the vertical captions next to
' the sliders) or, with DisplayStyle = Picture, only its Image.

Imports System.Drawing
Imports System.Drawing.Text
Imports System.Windows.Forms
Imports VIBlend.Utilities

Namespace VIBlend.WinForms.Controls

    ''' <summary>What a vLabel shows.</summary>
    Public Enum LabelItemStyle
        Text
        Picture
    End Enum

    Public Class vLabel
        Inherits Label

        Private _displayStyle As LabelItemStyle = LabelItemStyle.Text
        Private _rotationAngle As Integer

        Public Sub New()
            MyBase.New()
            ' The designer gives these labels BackColor = Transparent.
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            SetStyle(ControlStyles.ResizeRedraw, True)
        End Sub

        ''' <summary>
        ''' VIBlendTheme is only stored here; nothing reads it, so the label paints with Label's own
        ''' ForeColor and BackColor, whereas in VIBlend the chosen theme sets the control's look.
        ''' </summary>
        Public Property VIBlendTheme As VIBLEND_THEME = VIBLEND_THEME.[DEFAULT]
        Public Property Multiline As Boolean = True

        Public Property DisplayStyle As LabelItemStyle
            Get
                Return _displayStyle
            End Get
            Set(value As LabelItemStyle)
                _displayStyle = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Degrees, turned clockwise; 270 makes the text read from bottom to top.</summary>
        Public Property RotationAngle As Integer
            Get
                Return _rotationAngle
            End Get
            Set(value As Integer)
                _rotationAngle = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The same as Label.TextAlign.</summary>
        Public Property TextAlignment As ContentAlignment
            Get
                Return TextAlign
            End Get
            Set(value As ContentAlignment)
                TextAlign = value
            End Set
        End Property

        ''' <summary>The same as Label.ImageAlign.</summary>
        Public Property ImageAlignment As ContentAlignment
            Get
                Return ImageAlign
            End Get
            Set(value As ContentAlignment)
                ImageAlign = value
            End Set
        End Property

        ''' <summary>The same as Label.UseMnemonic.</summary>
        Public Property UseMnemonics As Boolean
            Get
                Return UseMnemonic
            End Get
            Set(value As Boolean)
                UseMnemonic = value
            End Set
        End Property

        ''' <summary>The same as Label.AutoEllipsis.</summary>
        Public Property Ellipsis As Boolean
            Get
                Return AutoEllipsis
            End Get
            Set(value As Boolean)
                AutoEllipsis = value
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim angle As Integer = ((_rotationAngle Mod 360) + 360) Mod 360
            If _displayStyle = LabelItemStyle.Text AndAlso angle = 0 Then
                MyBase.OnPaint(e)
                Return
            End If

            Dim g As Graphics = e.Graphics
            Dim area As Rectangle = ClientRectangle
            If _displayStyle = LabelItemStyle.Picture Then
                If Image IsNot Nothing Then
                    g.DrawImage(Image, Place(Image.Size, area, ImageAlign))
                End If
                Return
            End If

            ' Text turned by angle around the centre of the label.
            Dim w As Single = area.Width
            Dim h As Single = area.Height
            If angle = 90 OrElse angle = 270 Then
                Dim t As Single = w : w = h : h = t
            End If
            Dim state As Drawing2D.GraphicsState = g.Save()
            Try
                g.TranslateTransform(area.Width / 2.0F, area.Height / 2.0F)
                g.RotateTransform(angle)
                Using format As New StringFormat()
                    format.Alignment = Horizontal(TextAlign)
                    format.LineAlignment = Vertical(TextAlign)
                    format.HotkeyPrefix = If(UseMnemonic, HotkeyPrefix.Show, HotkeyPrefix.None)
                    If AutoEllipsis Then format.Trimming = StringTrimming.EllipsisCharacter
                    Using brush As New SolidBrush(If(Enabled, ForeColor, SystemColors.GrayText))
                        g.DrawString(Text, Font, brush, New RectangleF(-w / 2.0F, -h / 2.0F, w, h), format)
                    End Using
                End Using
            Finally
                g.Restore(state)
            End Try
        End Sub

        Private Shared Function Horizontal(a As ContentAlignment) As StringAlignment
            Select Case a
                Case ContentAlignment.TopCenter, ContentAlignment.MiddleCenter, ContentAlignment.BottomCenter
                    Return StringAlignment.Center
                Case ContentAlignment.TopRight, ContentAlignment.MiddleRight, ContentAlignment.BottomRight
                    Return StringAlignment.Far
                Case Else
                    Return StringAlignment.Near
            End Select
        End Function

        Private Shared Function Vertical(a As ContentAlignment) As StringAlignment
            Select Case a
                Case ContentAlignment.MiddleLeft, ContentAlignment.MiddleCenter, ContentAlignment.MiddleRight
                    Return StringAlignment.Center
                Case ContentAlignment.BottomLeft, ContentAlignment.BottomCenter, ContentAlignment.BottomRight
                    Return StringAlignment.Far
                Case Else
                    Return StringAlignment.Near
            End Select
        End Function

        Private Shared Function Place(size As Size, area As Rectangle, a As ContentAlignment) As Rectangle
            Dim x As Integer = area.X
            Dim y As Integer = area.Y
            Select Case Horizontal(a)
                Case StringAlignment.Center : x += (area.Width - size.Width) \ 2
                Case StringAlignment.Far : x += area.Width - size.Width
            End Select
            Select Case Vertical(a)
                Case StringAlignment.Center : y += (area.Height - size.Height) \ 2
                Case StringAlignment.Far : y += area.Height - size.Height
            End Select
            Return New Rectangle(x, y, size.Width, size.Height)
        End Function
    End Class

End Namespace
