''' <summary>
''' Carries the rules set that pnlRulesEditor has just selected to its SelectedRulesChanged subscribers.
''' </summary>
Public Class SelectedRulesChangedEventArgs
    Inherits EventArgs

    Private ReadOnly mRules As RulesBase

    Public Sub New(ByVal rules As RulesBase)
        mRules = rules
    End Sub

    Public ReadOnly Property Rules() As RulesBase
        Get
            Return mRules
        End Get
    End Property
End Class
