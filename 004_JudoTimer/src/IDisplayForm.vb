Imports JudoTimer.Messaging
Imports JudoTimer.Messaging.Enums

''' <summary>
''' Shared contract for display windows, so code can set the score system, rules and language or
''' handle player events without knowing the concrete form.
''' </summary>
Public Interface IDisplayForm
    Property IsMainDisplay As Boolean
    Property ScoreSystem As ScoreSystem
    Sub OnRulesChanged(ByVal rules As RulesBase)
    ''' <summary>
    ''' Reports whether this window can show the given score system.
    ''' </summary>
    Function SupportsScoreSystem(ByVal sys As ScoreSystem) As Boolean
    ''' <summary>
    ''' Implementers raise these three events for player name edits, control clicks and name focus,
    ''' each with its own event-args type.
    ''' </summary>
    Event PlayerNameChanged(sender As Object, e As PlayerNameChangedEventArgs)
    Event PlayerControlClick(sender As Object, e As PlayerControlClickEventArgs)
    Event PlayerNameFocus(sender As Object, e As PlayerNameFocusEventArgs)
    ReadOnly Property Helper() As DisplayFormHelper
    Sub SetLanguage()
End Interface
