''' <summary>
''' A wait dialog that shows a message next to an active spinner. When Cancelable is true, pressing
''' Escape or clicking Cancel sets the Cancel flag. Nothing here clears the flag or closes the form,
''' so the caller has to poll Cancel and act on it. At run time, Load shifts the Cancel button down
''' by the form's height.
''' </summary>
Public Class frmSpinningWait
    Private mCancel As Boolean
    Public Sub New(ByVal msg As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        txtStatus.Text = msg
        SpinningWaitCtrl1.Active = True
    End Sub

    Private _Cancelable As Boolean
    Public Property Cancelable() As Boolean
        Get
            Return _Cancelable
        End Get
        Set(ByVal value As Boolean)
            _Cancelable = value
        End Set
    End Property

    Public ReadOnly Property Cancel() As Boolean
        Get
            Return mCancel
        End Get
    End Property

    Protected Overrides Sub OnPreviewKeyDown(ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs)
        If Cancelable And e.KeyCode = Keys.Escape Then
            mCancel = True
        End If
        MyBase.OnPreviewKeyDown(e)
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStatus.Click
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If Cancelable Then
            mCancel = True
        End If
    End Sub

    Private Sub frmSpinningWait_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            ' The move adds the whole form height to the button's Top. This runs only at run time,
            ' so the designer layout is left unchanged.
            btnCancel.Top += Me.Height
        End If
    End Sub
End Class
