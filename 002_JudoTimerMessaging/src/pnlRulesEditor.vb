' A user control that lists the rule sets from RulesBase.GetAllRules in cboRules, shows the chosen
' one in grdRules through a RulesMetaData wrapper and raises SelectedRulesChanged to subscribers.
' Grid edits and imports set mRulesEdited, SaveRules clears it, and OnFormClosing reads it to ask
' whether to save, so the host form has to call OnFormClosing itself. UpdateRulesList rebuilds the
' combo on load, after a copy is added, after an import and after any Description edit. Import
' reads a .rules file, test-loads each Rules node, lets the user pick sets in frmRulesSelect, then
' hands the picked raw XML nodes to RulesBase.AddOrUpdateRules.
Imports System.Xml

Public Class pnlRulesEditor

    Public Event SelectedRulesChanged As SelectedRulesChangedEventHandler

    ''' <summary>
    ''' Copying a set with btnAdd does not set this flag. Only a grid edit or an accepted import
    ''' sets it.
    ''' </summary>
    Private mRulesEdited As Boolean

    Public Property ToolStripRenderMode() As ToolStripRenderMode
        Get
            Return ToolStrip1.RenderMode
        End Get
        Set(ByVal value As ToolStripRenderMode)
            ToolStrip1.RenderMode = value
        End Set
    End Property

    Public ReadOnly Property RulesEdited() As Boolean
        Get
            Return mRulesEdited
        End Get
    End Property

    Public Property SelectedRules() As RulesBase
        Get
            Return CType(cboRules.SelectedItem, RulesBase)
        End Get
        Set(ByVal value As RulesBase)
            ' Filling the list first means the assignment below has items to match against.
            If cboRules.Items.Count = 0 Then
                ' the combobox hasn't been loaded with anything yet
                UpdateRulesList()
            End If
            cboRules.SelectedItem = value
        End Set
    End Property

    Public Sub SaveRules(ByVal filename As String)
        Dim settings As New XmlWriterSettings
        ' Passing False means the file is written without a byte-order mark.
        settings.Encoding = New System.Text.UTF8Encoding(False)
        settings.CloseOutput = True
        settings.Indent = True

        Using writer As XmlWriter = XmlWriter.Create(filename, settings)
        writer.WriteStartDocument()
        writer.WriteStartElement("RulesSet")

        ' Each set writes its own XML inside the single RulesSet root, in the order the combo
        ' lists them.
        For Each r As RulesBase In cboRules.Items
            r.SaveXml(writer)
        Next

        ' WriteEndDocument also closes the RulesSet element that is still open.
        writer.WriteEndDocument()
        writer.Close()
        End Using

        ' The flag is cleared only after the writer finishes. If Create or SaveXml throws, the
        ' flag stays set and closing still prompts.
        mRulesEdited = False
    End Sub

    Private Sub UpdateRulesList()

        ' keep the existing selection if possible
        Dim lStoredObj As Object = cboRules.SelectedItem

        ' The selection can only be restored if the stored object is still among the items added
        ' below.
        cboRules.Items.Clear()

        For Each r As RulesBase In RulesBase.GetAllRules
            cboRules.Items.Add(r)
        Next

        ' restore the selection
        cboRules.SelectedItem = lStoredObj

    End Sub

    Private Sub btnRulesSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.ButtonClick, mnuSave.Click
        SaveRules(RulesBase.GetRulesFileName())
    End Sub

    Private Sub mnuExportAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExportAll.Click
        Dim lSelect As New SaveFileDialog
        lSelect.Filter = "Rules Files (*.rules)|*.rules"
        If lSelect.ShowDialog = Windows.Forms.DialogResult.OK Then
            SaveRules(lSelect.FileName)
        End If
    End Sub

    Private Sub mnuExportCurrent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExportCurrent.Click
        Dim lSelectedRules As RulesBase = CType(cboRules.SelectedItem, RulesBase)

        Dim lSelect As New SaveFileDialog
        lSelect.Filter = "Rules Files (*.rules)|*.rules"
        ' The file name is built from the description, e.g. "U18 / Boys" becomes "U18  Boys.rules"
        ' once the invalid '/' is stripped below.
        lSelect.FileName = lSelectedRules.Description & ".rules"

        For Each InvalidChar As Char In System.IO.Path.GetInvalidFileNameChars()
            If lSelect.FileName.Contains(InvalidChar) Then
                lSelect.FileName = lSelect.FileName.Replace(InvalidChar.ToString, "")
            End If
        Next

        If lSelect.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' do the save for the chosen rules
            Dim settings As New XmlWriterSettings
            settings.Encoding = New System.Text.UTF8Encoding(False)
            settings.CloseOutput = True
            settings.Indent = True

            Using writer As XmlWriter = XmlWriter.Create(lSelect.FileName, settings)
            writer.WriteStartDocument()
            writer.WriteStartElement("RulesSet")

            ' Writes only the selected set, in the same RulesSet layout that SaveRules and
            ' mnuImport_Click use.
            CType(cboRules.SelectedItem, RulesBase).SaveXml(writer)

            writer.WriteEndDocument()
            writer.Close()
            End Using
        End If
    End Sub

    Private Sub mnuImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Dim lSelect As New OpenFileDialog
        lSelect.Filter = "Rules Files (*.rules)|*.rules"
        If lSelect.ShowDialog = Windows.Forms.DialogResult.OK Then

            Dim lDoc As New XmlDocument
            ' With no resolver, the document does not fetch external DTDs or entities.
            lDoc.XmlResolver = Nothing
            Try
                ' A malformed file is only audited, and processing continues with whatever lDoc
                ' holds.
                lDoc.Load(lSelect.FileName)
            Catch ex As XmlException
                Common.WriteAudit(ex)
            End Try

            ' Keyed by rules Name. If two nodes share a name, the later node wins here while both
            ' objects still appear in the list, so picking either imports the later node's data.
            Dim DataCollection As New Dictionary(Of String, XmlNode)
            Dim lRuleSets As New List(Of RulesBase)

            For Each n As XmlNode In lDoc.ChildNodes
                If n.Name = "RulesSet" Then
                    For Each r As XmlNode In n.ChildNodes
                        ' load the rules objects from the newly loaded data
                        If r.Name = "Rules" Then
                            ' If the RulesBase constructor throws, that node is left out of both
                            ' collections and does not stop the rest.
                            Try
                                ' do a validity test by loading a rules object
                                Dim lRules As New RulesBase(r)
                                lRuleSets.Add(lRules)
                                DataCollection(lRules.Name) = r
                            Catch ex As Exception
                                Common.WriteAudit(ex)
                            End Try
                        End If
                    Next
                End If
            Next

            ' open a selection form with the newly loaded rules from the file
            Dim lDlg As New frmRulesSelect(lRuleSets, Nothing)
            If lDlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                For Each r As RulesBase In lDlg.SelectedRules
                    ' add the selected rules object's data back to the rulesbase
                    RulesBase.AddOrUpdateRules(DataCollection(r.Name))
                Next
                ' Rebuilding shows the imported sets in the combo while keeping the current
                ' selection when possible.
                UpdateRulesList()
                ' the rules have been updated
                mRulesEdited = True
            End If

        End If

    End Sub

    Private Sub grdRulesEditor_PropertyValueChanged(ByVal s As Object, ByVal e As System.Windows.Forms.PropertyValueChangedEventArgs) Handles grdRules.PropertyValueChanged
        mRulesEdited = True
        ' Description changes the text the combo shows, so the list is rebuilt. Any property name
        ' ending in "Description" triggers this.
        If e.ChangedItem.PropertyDescriptor.Name.EndsWith("Description") Then
            UpdateRulesList()
        End If
    End Sub

    Private Sub cboRules_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboRules.SelectedIndexChanged

        ' get the current selection
        Dim lSelected As RulesBase = CType(cboRules.SelectedItem, RulesBase)

        ' The grid edits the selected set through a RulesMetaData wrapper rather than the
        ' RulesBase object directly.
        grdRules.SelectedObject = New RulesMetaData(lSelected)

        btnAdd.Enabled = True
        mnuExportCurrent.Enabled = True

        ' kick off the event for subscribers
        RaiseEvent SelectedRulesChanged(Me, New SelectedRulesChangedEventArgs(lSelected))

    End Sub

    ''' <summary>
    ''' Choosing Cancel keeps the form open, No closes without saving, and Yes saves to the default
    ''' rules file before closing.
    ''' </summary>
    Public Sub OnFormClosing(ByVal e As System.Windows.Forms.FormClosingEventArgs)
        If mRulesEdited Then
            Dim lResult As DialogResult = MessageBox.Show("Save changes before closing?", "Save Changes", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Warning)
            Select Case lResult
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
                Case Windows.Forms.DialogResult.Yes
                    SaveRules(RulesBase.GetRulesFileName)
            End Select
        End If

    End Sub

    Private Sub frmRules_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        UpdateRulesList()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        ' Copies the selected set. The new GUID Name keeps it distinct from the source, and the
        ' Description becomes e.g. "Copy of IJF".
        Dim lNew As New RulesBase(CType(cboRules.SelectedItem, RulesBase))
        lNew.Description = "Copy of " & lNew.Description
        lNew.Name = Guid.NewGuid.ToString
        RulesBase.AddRules(lNew)
        UpdateRulesList()

        ' Selecting the copy fires cboRules_SelectedIndexChanged, which loads it into the grid and
        ' notifies subscribers.
        cboRules.SelectedItem = lNew

    End Sub

    ''' <summary>
    ''' Climbs from the selected item to the root, then walks the whole tree and returns the first
    ''' item whose descriptor name ends in "_" plus label, e.g. label "Time" matches "Main_Time".
    ''' Returns Nothing when the grid has no selected item or nothing matches.
    ''' </summary>
    Private Function FindPropertyGridItem(ByVal grid As PropertyGrid, ByVal label As String) As GridItem

        Dim lRoot As GridItem = grid.SelectedGridItem
        If lRoot Is Nothing Then Return Nothing

        ' find the root of the tree
        While Not lRoot.Parent Is Nothing
            lRoot = lRoot.Parent
        End While

        ' do a breadth-first search of the property grid items
        Dim lStack As New Collection
        lStack.Add(lRoot)

        Do Until lStack.Count = 0
            ' The VB Collection is 1-based. Taking item 1 and appending children at the end makes
            ' it a first-in, first-out queue, so shallower items are matched first.
            Dim i As GridItem = CType(lStack(1), GridItem)
            lStack.Remove(1)
            If Not i.PropertyDescriptor Is Nothing AndAlso i.PropertyDescriptor.Name.EndsWith("_" & label) Then
                Return i
            Else
                For Each oitem As Object In i.GridItems
                    lStack.Add(oitem)
                Next
            End If
        Loop

        Return Nothing ' we didn't find anything

    End Function

    Public Sub SelectProperty(ByVal name As String)
        Dim lProperty As GridItem = FindPropertyGridItem(grdRules, name)
        ' When no grid item matches, the current grid selection is left unchanged.
        If lProperty IsNot Nothing Then
            grdRules.SelectedGridItem = lProperty
        End If
    End Sub


    Public Delegate Sub SelectedRulesChangedEventHandler(ByVal sender As Object, ByVal e As SelectedRulesChangedEventArgs)
End Class
