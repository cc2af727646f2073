' Draws a table of clubs into the rectangle of a Renderable paint call, ranked either by cup
' points per place or by counts of gold, silver and bronze medals. The constructor fixes the
' ranking mode, the column grouping and an optional division filter, and derives the title and
' subtitle used on the page and in Name. OnPaint does all the work in one pass. It seeds a
' ClubPoints entry per known club and walks each division's winners to add points under a column
' key. It then picks the columns, lays them out, and prints one row per club, highest total first.
Imports JudoTimer.Messaging
Imports JudoTimer.Messaging.Common
Imports JudoTimer.Messaging.TournamentDB
Imports MyControls

Public Class rptClubRankings
    Inherits Renderable

    Public Enum RankBy
        TotalPoints
        MedalCount
    End Enum

    Public Enum GroupBy
        Age
        Gender
        AgeAndGender
    End Enum

    Private mMatNumber As Integer
    Private mGroupBy As GroupBy
    Private mRankBy As RankBy

    Private mTitle As String
    Private mSubTitle As String
    Private mFilter As String

    Sub New(ByVal rankBy As RankBy, Optional filter As String = Nothing)
        Me.New(rankBy, GroupBy.AgeAndGender, filter)

    End Sub

    ''' <summary>
    ''' The filter only narrows divisions in medal mode; in points mode it is stored, but the
    ''' subtitle comes from the grouping instead.
    ''' </summary>
    Sub New(ByVal rankBy As RankBy, ByVal groupBy As GroupBy, Optional filter As String = Nothing)
        mGroupBy = groupBy
        mRankBy = rankBy
        mFilter = filter

        Select Case mRankBy
            Case RankBy.TotalPoints
                mTitle = "Club Rankings"
                Select Case groupBy
                    Case GroupBy.Age
                        mSubTitle = "By Age"
                    Case GroupBy.Gender
                        mSubTitle = "By Gender"
                    Case Else
                        mSubTitle = "By Age and Gender"
                End Select
            Case RankBy.MedalCount
                mTitle = "Medal List"
                If filter Is Nothing Then
                    mSubTitle = "All Ages"
                Else
                    mSubTitle = filter
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Joins title and subtitle, giving for example "Club Rankings (By Age)" or "Medal List (All
    ''' Ages)", and falls back to the title alone when the subtitle is empty.
    ''' </summary>
    Public Overrides ReadOnly Property Name As String
        Get
            Dim path As String
            If Not String.IsNullOrEmpty(mSubTitle) Then
                path = String.Format("{0} ({1})", mTitle, mSubTitle)
            Else
                path = mTitle
            End If
            Return path
        End Get
    End Property

    ''' <summary>
    ''' Per-club accumulator: Points holds one running sum per column key, and Total holds the sum
    ''' over all keys.
    ''' </summary>
    Private Class ClubPoints
        Public Property Name As String
        Public Property Total As Double
        Public Property Points As New Dictionary(Of String, Double)

        Sub New(clubName As String)
            Me.Name = clubName
        End Sub

        ''' <summary>
        ''' Creates the key at zero on first use, so a missing key later means the club scored
        ''' nothing in that column.
        ''' </summary>
        Public Sub AddPoints(ByVal key As String, ByVal value As Double)
            If Not Points.ContainsKey(key) Then
                Points(key) = 0
            End If
            Points(key) += value
            Total += value
        End Sub

        Public Class Comparer
            Implements IComparer(Of ClubPoints)

            ''' <summary>
            ''' Ascending by Total; OnPaint reverses the sorted list to put the highest total first.
            ''' </summary>
            Public Function Compare(ByVal x As ClubPoints, ByVal y As ClubPoints) As Integer Implements IComparer(Of ClubPoints).Compare
                Return x.Total.CompareTo(y.Total)
            End Function

        End Class
    End Class

    ''' <summary>
    ''' Distinct "AgeGroup, Gender" strings over all divisions, in the exact format GetDivSubTitle
    ''' builds, so a chosen entry matches the divisions it names in medal mode; the HashSet drops
    ''' duplicates and fixes no order.
    ''' </summary>
    Public Shared Function GetClasses() As List(Of String)
        Dim classes As New HashSet(Of String)
        For Each div In sManager.Divisions.Values
            classes.Add(GetDivSubTitle(div))
        Next
        Return New List(Of String)(classes)
    End Function

    Private Overloads Shared Function GetDivSubTitle(ByVal div As Division) As String
        Return String.Format("{0}, {1}", div.AgeGroup, div.Gender.ToString)

    End Function

    Public Overrides Sub OnPaint(ByVal e As RenderArgs)
        Dim g = e.Graphics

        Try
            ' The title is centred horizontally in the rectangle, and the subtitle is centred one
            ' bold-font line below it.
            Dim textSize = g.MeasureString(mTitle, e.BoldFont, e.Rect.Width)
            Dim textPoint As New PointF(e.Rect.Width / 2 - textSize.Width / 2 + e.Rect.Left, e.Rect.Top)
            g.DrawString(mTitle, e.BoldFont, e.DrawBrush, textPoint)
            If Not String.IsNullOrEmpty(mSubTitle) Then
                textSize = g.MeasureString(mSubTitle, e.SBoldFont, e.Rect.Width)
                textPoint = New PointF(e.Rect.Width / 2 - textSize.Width / 2 + e.Rect.Left, e.Rect.Top + e.BoldFont.Height)
                g.DrawString(mSubTitle, e.SBoldFont, e.DrawBrush, textPoint)
            End If

            Dim classes As New List(Of String)()
            ' zero maps each column key to its summed points or medals across all clubs; in points
            ' mode, columns still at 0 are dropped before drawing.
            Dim zero As New Dictionary(Of String, Integer)()

            Dim clubs As New Dictionary(Of String, ClubPoints)
            ' The empty-name entry collects winners with no club recorded, and every club in
            ' ClubData is seeded so clubs without results still appear with total 0.
            clubs("") = New ClubPoints("")

            For Each rowClub In sManager.DB.ClubData
                clubs(rowClub.Club) = New ClubPoints(rowClub.Club)
            Next

            ' Places 1 to 3 map to the medal columns; any other place earns no medal.
            Dim mprm As New Dictionary(Of Integer, String)
            mprm(1) = "Gold"
            mprm(2) = "Silver"
            mprm(3) = "Bronze"

            For Each s In mprm.Values
                zero(s) = 0
            Next

            For Each div In sManager.Divisions.Values
                ' In medal mode with a filter, only divisions whose "AgeGroup, Gender" text equals
                ' the filter are counted.
                If mRankBy = RankBy.MedalCount And mFilter IsNot Nothing Then
                    If mFilter <> GetDivSubTitle(div) Then
                        Continue For
                    End If
                End If

                ' With combined grouping the key puts age group and gender on two lines, so its
                ' header wraps; the other groupings use just one of them.
                Dim cls = div.AgeGroup + vbCrLf & div.Gender.ToString
                If mGroupBy = GroupBy.Age Then
                    cls = div.AgeGroup
                End If

                If mGroupBy = GroupBy.Gender Then
                    cls = div.Gender.ToString()
                End If

                If Not classes.Contains(cls) Then
                    classes.Add(cls)
                    zero(cls) = 0
                End If

                ' Scoring needs a cup points table unless counting medals; otherwise the else
                ' branch only registers the winners' clubs, so every total stays 0.
                If sManager.DB.CupPoints.Count > 0 OrElse mRankBy = RankBy.MedalCount Then
                    Dim winners = div.Bracket.GetWinners()
                    Dim ranks = div.Bracket.WinnerRanks()
                    If winners IsNot Nothing AndAlso ranks IsNot Nothing Then
                        ' Winners and ranks are paired by index, and extra entries in the longer
                        ' list are ignored.
                        For i = 0 To Math.Min(winners.Count, ranks.Count) - 1
                            Dim rowCompetitor = sManager.DB.Competitor.FindByID(winners(i))
                            If rowCompetitor IsNot Nothing Then
                                Dim club = If(rowCompetitor.IsClubNull, "", rowCompetitor.Club)
                                If Not clubs.ContainsKey(club) Then
                                    clubs(club) = New ClubPoints(club)
                                End If

                                If mRankBy = RankBy.MedalCount Then
                                    If mprm.ContainsKey(ranks(i)) Then
                                        ' Each medal counts 1 in its colour column, so a club with
                                        ' two golds and a bronze shows 2, blank, 1 and a total of
                                        ' 3.
                                        clubs(club).AddPoints(mprm(ranks(i)), 1)
                                        zero(mprm(ranks(i))) += 1
                                    End If
                                Else
                                    ' Points for a place come from the CupPoints row for that
                                    ' place; a place with no row, or with null points, adds
                                    ' nothing.
                                    Dim rowCupPoints = sManager.DB.CupPoints.FindByPlace(ranks(i))
                                    If rowCupPoints IsNot Nothing AndAlso Not rowCupPoints.IsPointsNull Then
                                        clubs(club).AddPoints(cls, rowCupPoints.Points)
                                        zero(cls) += rowCupPoints.Points
                                    End If

                                End If
                            End If

                        Next
                    End If
                Else
                    For Each fight In div.Fights
                        If Not String.IsNullOrEmpty(fight.Winner) Then
                            Dim rowCompetitor = sManager.DB.Competitor.FindByID(fight.Winner)
                            If rowCompetitor IsNot Nothing Then
                                Dim club = If(rowCompetitor.IsClubNull, "", rowCompetitor.Club)

                                If Not clubs.ContainsKey(club) Then
                                    clubs(club) = New ClubPoints(club)
                                End If
                            End If
                        End If
                    Next
                End If

            Next
            ' Medal mode always shows Gold, Silver and Bronze in that order, even when a count is
            ' 0; points mode keeps only columns with some points, sorted as strings.
            If mRankBy = RankBy.MedalCount Then
                classes.Clear()
                classes.AddRange(mprm.Values)
            Else
                classes.RemoveAll(Function(s) zero(s) = 0)
                classes.Sort()
            End If


            Dim names As New List(Of String)()
            names.Add("Place")
            names.Add("Name")
            names.AddRange(classes)
            names.Add("Total")

            Dim nColumns = classes.Count + 3

            Dim cellSpace = e.Graphics.MeasureString("  ", e.SBoldFont).Width
            Dim cellX(nColumns) As Single
            Dim cellWidth(nColumns) As Single
            Dim height As Single = e.NameFont.Height
            Dim totalWidth As Single = 0
            ' Each column starts as wide as its header, and the header row is as tall as the
            ' tallest header, at least one name-font line.
            For i = 0 To nColumns - 1
                Dim s = e.Graphics.MeasureString(names(i), e.SBoldFont)
                cellWidth(i) = s.Width
                totalWidth += s.Width + cellSpace
                height = Math.Max(height, s.Height)
            Next
            ' The Name column takes the rest of the rectangle's width so the table spans it;
            ' headers totalling 300 in a 700-wide rectangle give Name 400 extra.
            cellWidth(1) += e.Rect.Width - totalWidth
            cellX(0) = e.Rect.Left
            For i = 1 To nColumns - 1
                cellX(i) = cellX(i - 1) + cellWidth(i - 1) + cellSpace
            Next

            ' The header row starts three name-font lines below the top, leaving room for title
            ' and subtitle, and headers are bottom-aligned so two-line keys line up with one-line
            ' ones.
            Dim y As Integer = e.Rect.Top + 3 * e.NameFont.Height
            For i = 0 To nColumns - 1
                Dim sf As StringFormat = New StringFormat()
                sf.Alignment = If(i = 1, StringAlignment.Near, StringAlignment.Center)
                sf.LineAlignment = StringAlignment.Far
                g.DrawString(names(i), e.SBoldFont, Brushes.Black, New RectangleF(cellX(i), y, cellWidth(i), height), sf)
                sf.Dispose()
            Next
            y += height

            ' Sorting by total and then reversing puts the highest first; clubs with equal totals
            ' have no defined order between them.
            Dim sorted As New List(Of ClubPoints)(clubs.Values)
            sorted.Sort(New ClubPoints.Comparer)
            sorted.Reverse()

            Dim colPlace As Integer = 1
            Dim pPlace As Integer = 0
            Dim pPoints As Integer = 0
            For Each v In sorted

                Dim data As New List(Of String)()
                ' Equal totals share the previous place, and the next place skips ahead: totals
                ' 10, 10 and 7 give places 1, 1 and 3.
                Dim place = If(colPlace > 1 AndAlso v.Total = pPoints, pPlace, colPlace)
                data.Add(place.ToString) 'place
                pPlace = place

                pPoints = v.Total
                data.Add(v.Name) 'name
                ' The cell is blank when the club never scored under that key.
                For Each s In classes
                    If v.Points.ContainsKey(s) Then
                        data.Add(v.Points(s).ToString)
                    Else
                        data.Add("")
                    End If
                Next
                data.Add(v.Total.ToString)

                Dim maxHeight As Single = e.NameFont.Height
                For i = 0 To nColumns - 1
                    Dim sf As New StringFormat()
                    sf.Alignment = If(i = 1, StringAlignment.Near, StringAlignment.Center)

                    ' Cells wrap within their width, and the row advances by its tallest wrapped
                    ' cell, at least one name-font line.
                    g.DrawString(data(i), e.NameFont, Brushes.Black, New RectangleF(cellX(i), y, cellWidth(i), Math.Max(height, g.MeasureString(data(i), e.NameFont, CInt(cellWidth(i))).Height)), sf)
                    maxHeight = Math.Max(maxHeight, g.MeasureString(data(i), e.NameFont, CInt(cellWidth(i))).Height)
                    sf.Dispose()
                Next
                y += maxHeight
                colPlace += 1

            Next

        Catch ex As Exception
            ' Any exception stops drawing where it occurred and is only logged, so the table may
            ' be left partly drawn.
            WriteAudit(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Fills the rectangle with a vertical white-to-color2 gradient, then overlays the top third
    ''' with a color2-to-white gradient spanning half the height.
    ''' </summary>
    Private Sub DrawAuxBackground(ByVal g As Graphics, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal color2 As Color)
        Dim rcText = New Rectangle(x, y, width, height)
        Dim brushText = New Drawing2D.LinearGradientBrush(rcText, Color.White, color2, Drawing2D.LinearGradientMode.Vertical)
        g.FillRectangle(brushText, rcText)
        rcText.Height = rcText.Height \ 2
        brushText = New Drawing2D.LinearGradientBrush(rcText, color2, Color.White, Drawing2D.LinearGradientMode.Vertical)
        rcText.Height = height \ 3
        g.FillRectangle(brushText, rcText)


    End Sub

    ''' <summary>
    ''' Maps a fight status to its resource text; on-the-mat adds mMatNumber in parentheses only
    ''' when more than one mat is in use, and any other status falls back to its enum name.
    ''' </summary>
    Public Function FightStatusString(ByVal status As FightRow.eStatus) As String
        Select Case status
            Case FightRow.eStatus.Done
                Return My.Resources.Done
            Case FightRow.eStatus.Normal
                Return ""
            Case FightRow.eStatus.OnTheMat
                If sManager.NumberOfMats > 1 Then
                    Return My.Resources.OnTheMat & " (" & mMatNumber.ToString & ")"
                Else
                    Return My.Resources.OnTheMat
                End If
            Case FightRow.eStatus.OnDeck
                Return My.Resources.OnDeck
            Case FightRow.eStatus.InTheHole
                Return My.Resources.InTheHole
            Case Else
                Return status.ToString
        End Select
    End Function

End Class
