' Builds a closed rounded-rectangle outline by joining four quarter-circle arcs clockwise from the
' top-left corner, exposes it through an implicit GraphicsPath conversion, and disposes it with
' the object.
Imports System.Drawing
Imports System.Drawing.Drawing2D

Public Class RoundRect : Implements IDisposable
    Private _path As New Drawing2D.GraphicsPath

    Public Sub New(ByVal rect As Rectangle, ByVal radius As Single)
        ' Each arc is drawn in a square box twice the radius wide, e.g. radius 5 gives a 10x10
        ' box.
        Dim diameter As Single = radius + radius
        Dim arcRectangle As New RectangleF(0, 0, diameter, diameter)

        ' top left arc
        arcRectangle.X = rect.Left
        arcRectangle.Y = rect.Top
        _path.AddArc(arcRectangle, 180, 90)

        ' top right
        arcRectangle.X = rect.Right - 1 - diameter
        _path.AddArc(arcRectangle, 270, 90)
        ' bottom right
        arcRectangle.Y = rect.Bottom - 1 - diameter
        _path.AddArc(arcRectangle, 0, 90)
        ' bottom left
        arcRectangle.X = rect.Left
        _path.AddArc(arcRectangle, 90, 90)

        _path.CloseFigure()
    End Sub

    ''' <summary>
    ''' Hands out the owned path itself, so it is invalid once this object is disposed.
    ''' </summary>
    Public Shared Widening Operator CType(ByVal rr As RoundRect) As GraphicsPath
        Return rr._path
    End Operator

#Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                If _path IsNot Nothing Then
                    _path.Dispose()
                End If
                _path = Nothing
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
    End Sub
#End Region
End Class
