' Stand-in for the VB Power Pack's BlendPanel, BlendFill and BlendStyle (not the real library):
' a Panel that paints its background as a two-colour gradient, with only the members that the
' program's base forms set.
Imports System.Drawing.Drawing2D

Public Enum BlendStyle
    Horizontal
End Enum

Public Class BlendFill
    Private mStyle As BlendStyle
    Private mStartColor As Color
    Private mFinishColor As Color

    Public Sub New(ByVal style As BlendStyle, ByVal startColor As Color, ByVal finishColor As Color)
        mStyle = style
        mStartColor = startColor
        mFinishColor = finishColor
    End Sub

    ''' <summary>
    ''' Fills the rectangle from the start colour on the left to the finish colour on the right.
    ''' </summary>
    Public Sub Fill(ByVal g As Graphics, ByVal rect As Rectangle)
        If rect.Width <= 0 Or rect.Height <= 0 Then Exit Sub
        Using brush As New LinearGradientBrush(rect, mStartColor, mFinishColor, LinearGradientMode.Horizontal)
            g.FillRectangle(brush, rect)
        End Using
    End Sub
End Class

Public Class BlendPanel
    Inherits Panel

    Private mBlend As BlendFill

    Public Sub New()
        Me.DoubleBuffered = True
        Me.ResizeRedraw = True
    End Sub

    Public Property Blend() As BlendFill
        Get
            Return mBlend
        End Get
        Set(ByVal value As BlendFill)
            mBlend = value
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        If mBlend Is Nothing Then
            MyBase.OnPaintBackground(e)
        Else
            mBlend.Fill(e.Graphics, Me.ClientRectangle)
        End If
    End Sub
End Class
