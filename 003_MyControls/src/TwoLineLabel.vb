''' <summary>
''' Two labels stacked in one box: a bold top line (TopText) over a smaller bottom line
''' (BottomText).
''' </summary>
Public Class TwoLineLabel
    Inherits UserControl

    Private WithEvents mTopLabel As New Label()
    Private WithEvents mBottomLabel As New Label()

    Public Sub New()
        MyBase.New()
        Me.ForeColor = Color.White
        mTopLabel.Dock = DockStyle.Top
        mTopLabel.TextAlign = ContentAlignment.BottomCenter
        mTopLabel.Font = New Font(Me.Font, FontStyle.Bold)
        mBottomLabel.Dock = DockStyle.Fill
        mBottomLabel.TextAlign = ContentAlignment.TopCenter
        mBottomLabel.Font = New Font(Me.Font.FontFamily, Me.Font.Size * 0.85F)
        Me.Controls.Add(mBottomLabel)
        Me.Controls.Add(mTopLabel)
        LayoutLines()
    End Sub

    Public ReadOnly Property TopLabel As Label
        Get
            Return mTopLabel
        End Get
    End Property

    Public ReadOnly Property BottomLabel As Label
        Get
            Return mBottomLabel
        End Get
    End Property

    Public Property TopText As String
        Get
            Return mTopLabel.Text
        End Get
        Set(ByVal value As String)
            mTopLabel.Text = value
        End Set
    End Property

    Public Property BottomText As String
        Get
            Return mBottomLabel.Text
        End Get
        Set(ByVal value As String)
            mBottomLabel.Text = value
        End Set
    End Property

    ''' <summary>
    ''' The top line takes the upper half of the box; the bottom line fills the rest.
    ''' </summary>
    Private Sub LayoutLines()
        mTopLabel.Height = Me.ClientSize.Height \ 2
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        LayoutLines()
    End Sub
End Class
