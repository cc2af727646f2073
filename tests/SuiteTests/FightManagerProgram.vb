Imports System.IO
Imports System.Threading
Imports FightManager
Imports JudoTimer.Messaging
Imports Xunit

''' <summary>FightManager run as its users start it, and the tournament data its tests fill in.</summary>
Friend Module FightManagerProgram

    ''' <summary>
    ''' Adds to the open tournament one division (round robin unless said) of new checked-in competitors, each named
    ''' "First Last" or "First Last Club".
    ''' </summary>
    Function AddDivision(description As String, names As String(), Optional type As JudoTimer.Messaging.Common.eBracketType = JudoTimer.Messaging.Common.eBracketType.RoundRobin) As Division
        Dim div As New Division()
        ' As frmEditDivision's UpdateDivision fills a new division.
        div.Description = description
        div.Gender = JudoTimer.Messaging.Common.eGender.Male
        div.AgeGroup = "Adults"
        div.MinAge = 0
        div.MaxAge = 999
        div.MinWeight = 0
        div.MaxWeight = 999
        div.WeightClass = "Open"
        div.BracketType = type
        sManager.AddDivision(div)
        For Each name In names
            Dim parts = name.Split(" "c)
            Dim c = sManager.NewCompetitor()
            c.FirstName = parts(0)
            c.LastName = parts(1)
            If parts.Length > 2 Then c.Club = parts(2)
            c.Age = 25
            c.Weight = 80
            c.Gender = JudoTimer.Messaging.Common.eGender.Male
            c.Status = Enums.CompetitorStatus.CheckedIn
            sManager.AddPlayer(c)
            div.AddPlayerID(div.PlayerIDs.Count, c.ID)
        Next
        Return div
    End Function

    ''' <summary>Types a row into grid's new row as a user does: each text into the cell of its column index, in turn.</summary>
    Sub TypeRow(grid As DataGridView, ParamArray columnsAndTexts As Object())
        Dim row = grid.NewRowIndex
        For i = 0 To columnsAndTexts.Length - 1 Step 2
            grid.CurrentCell = grid(CInt(columnsAndTexts(i)), row)
            row = grid.CurrentCell.RowIndex
            grid.BeginEdit(True)
            ' A drop-down cell takes the item picked by its text.
            Dim combo = TryCast(grid.EditingControl, ComboBox)
            If combo Is Nothing Then grid.EditingControl.Text = CStr(columnsAndTexts(i + 1)) Else combo.SelectedIndex = combo.FindStringExact(CStr(columnsAndTexts(i + 1)))
            grid.EndEdit()
        Next
    End Sub

    ''' <summary>Runs action; every modal dialog it opens meanwhile is handed to answer, which closes it.</summary>
    Sub WithDialogs(action As Action, answer As Action(Of Form), Optional interval As Integer = 200)
        Using t As New Windows.Forms.Timer With {.Interval = interval}
            AddHandler t.Tick, Sub()
                                   Dim dlg = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal)
                                   If dlg IsNot Nothing Then answer(dlg)
                               End Sub
            t.Start()
            action()
        End Using
    End Sub

    ''' <summary>
    ''' Starts the program as its users do, through its Main, in an application domain of its own (so that
    ''' FightManager is the entry assembly whose resources and PropertiesAndEnums the controls read), runs job on
    ''' its UI thread with the main window, answers No to the save prompt and closes it. Returns what job returned,
    ''' or the exception it threw. With closeUnansweredDialogs, a dialog that the job does not answer (an error
    ''' message) is closed and reported after the result instead of hanging the test.
    ''' </summary>
    Function InProgram(job As Func(Of frmMain, String), Optional closeUnansweredDialogs As Boolean = False) As String
        Dim exe = GetType(frmMain).Assembly.Location
        ' The domain is not unloaded: the program leaves its timers' service open until its process ends, and that
        ' service's listening thread crashed Mono when it ran on in an unloaded domain.
        ' The domain is named after the job: its name keys the folder of the settings that the program saves.
        Dim domain = AppDomain.CreateDomain(job.Method.Name, Nothing, New AppDomainSetup With {.ApplicationBase = Path.GetDirectoryName(exe)})
        Dim program As New Thread(Sub() domain.ExecuteAssembly(exe))
        program.SetApartmentState(ApartmentState.STA)
        program.Start()
        domain.SetData("job", job)
        domain.SetData("closeUnansweredDialogs", closeUnansweredDialogs)
        domain.DoCallBack(AddressOf RunJob)
        Assert.True(program.Join(30000), "the program did not end after its main window closed")
        Return CStr(domain.GetData("result"))
    End Function

    Private Sub RunJob()
        Dim job = CType(AppDomain.CurrentDomain.GetData("job"), Func(Of frmMain, String))
        Dim main As frmMain = Nothing
        ' InvokeRequired turns true only once the main window's handle is made, its Load included (Mono sets the creating
        ' thread last); before that, Invoke would run the job on this thread, beside the program's own.
        For i = 1 To 300
            main = Application.OpenForms.OfType(Of frmMain).FirstOrDefault
            If main IsNot Nothing AndAlso main.InvokeRequired AndAlso main.ActiveMdiChild IsNot Nothing Then Exit For
            Thread.Sleep(100)
        Next
        Dim result As String = Nothing, unanswered As String = ""
        Dim run As Action = Sub()
                                Try
                                    result = job(main)
                                Catch ex As Exception
                                    result = ex.ToString
                                End Try
                            End Sub
        main.Invoke(Sub()
                        If CBool(AppDomain.CurrentDomain.GetData("closeUnansweredDialogs")) Then
                            WithDialogs(run, Sub(dlg)
                                                 unanswered &= " [" & dlg.GetType.Name & " " & String.Join(" ", dlg.Controls.Cast(Of Control).Select(Function(c) c.Text)) & "]"
                                                 dlg.Close()
                                             End Sub, 3000)
                        Else
                            run()
                        End If
                    End Sub)
        AppDomain.CurrentDomain.SetData("result", result & unanswered)
        ' Closing asks whether to save: No.
        main.Invoke(Sub() WithDialogs(AddressOf main.Close, Sub(dlg) dlg.DialogResult = DialogResult.No))
    End Sub

End Module
