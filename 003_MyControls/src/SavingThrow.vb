''' <summary>
''' Represents a single saving throw
''' </summary>
Public Class SavingThrow

    ''' <summary>
    ''' Occurs when the user control is validated
    ''' </summary>
    Public Event Validated(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Gets/Sets the first line text on the label
    ''' </summary>
    ''' <value>The string to place into the label</value>
    ''' <returns>The label string</returns>
    Public Property LabelLineOne As String
        Get
            Return Me.TwoLineLabel10.TopLabel.Text
        End Get
        Set(ByVal value As String)
            Me.TwoLineLabel10.TopLabel.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Gets/Sets the second line of text on the label
    ''' </summary>
    ''' <value>The string to place into the label</value>
    ''' <returns>The label string</returns>
    Public Property LabelLineTwo As String
        Get
            Return Me.TwoLineLabel10.BottomLabel.Text
        End Get
        Set(ByVal value As String)
            Me.TwoLineLabel10.BottomLabel.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the total saving throw
    ''' </summary>
    ''' <value>The total saving throw</value>
    ''' <returns>Returns the total</returns>
    ''' <remarks>This is typically calculated</remarks>
    Public Property Total As Integer
        Get
            ' This converts the text directly, so text that is not a whole number raises an
            ' exception instead of reading as 0.
            Return CType(Me.txtTotal.Text, Integer)
        End Get
        Set(ByVal value As Integer)
            Me.txtTotal.Text = value.ToString()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the base saving throw
    ''' </summary>
    ''' <value>Sets or gets the base saving throw</value>
    ''' <returns>The base saving throw</returns>
    Public Property BaseSave As Integer
        Get
            Dim o As Integer = 0
            ' Blank or non-numeric text counts as 0, because TryParse leaves o at 0 when it fails.
            Integer.TryParse(Me.txtBase.Text, o)
            Return o
        End Get
        Set(ByVal value As Integer)
            Me.txtBase.Text = value.ToString()
            ' Each setter recomputes, so setting several values in a row updates the total each
            ' time.
            Recompute()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the ability bonus
    ''' </summary>
    ''' <value>The bonus to the save</value>
    ''' <returns>The save</returns>
    Public Property AbilityModifier As Integer
        Get
            Dim o As Integer = 0
            Integer.TryParse(Me.txtAbilityMod.Text, o)
            Return o
        End Get
        Set(ByVal value As Integer)
            Me.txtAbilityMod.Text = value.ToString()
            Recompute()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the magic bonus
    ''' </summary>
    ''' <value>Sets the bonus actualized through magical equipment</value>
    ''' <returns>The modifier</returns>
    Public Property MagicModifier As Integer
        Get
            Dim o As Integer = 0
            Integer.TryParse(Me.txtMagicMod.Text, o)
            Return o
        End Get
        Set(ByVal value As Integer)
            Me.txtMagicMod.Text = value.ToString()
            ' Zero is shown as an empty box; the getter reads the empty box back as 0, so the
            ' total is unchanged.
            If value = 0 Then
                Me.txtMagicMod.Text = ""
            End If
            Recompute()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the "random bonus"
    ''' </summary>
    ''' <value>Sets the miscelaneous bonus to the save</value>
    ''' <returns>The bonus to the save</returns>
    Public Property MiscModifier As Integer
        Get
            Dim o As Integer = 0
            Integer.TryParse(Me.txtMiscMod.Text, o)
            Return o
        End Get
        Set(ByVal value As Integer)
            Me.txtMiscMod.Text = value.ToString()
            If value = 0 Then
                Me.txtMiscMod.Text = ""
            End If
            Recompute()
        End Set
    End Property

    ''' <summary>
    ''' Recomputes the total after a change in value
    ''' </summary>
    ''' <remarks>Called when any other value is changed</remarks>
    Private Sub Recompute()
        ' Writes through the Total setter, so the total box shows the sum of the four getters;
        ' base 5, ability 2, magic blank and misc -1 gives 6.
        Total = CType(BaseSave + AbilityModifier + MagicModifier + MiscModifier, Integer)
    End Sub

    ''' <summary>
    ''' Raised when the user leaves a control and changes a value that recomputes the total
    ''' </summary>
    ''' <param name="sender">The user control being left</param>
    ''' <param name="e">The event args</param>
    Private Sub txtBase_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBase.Validated, txtAbilityMod.Validated, txtMiscMod.Validated, txtMagicMod.Validated
        ' One handler serves all four input boxes; the total is recomputed first so Validated
        ' handlers read the new total.
        Recompute()
        ' The sender is this control, not the text box that was left.
        RaiseEvent Validated(Me, e)
    End Sub

End Class
