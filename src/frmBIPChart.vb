' Draws batted-ball charts for one player at a time and can open a grid over all of that player's
' rows. Load builds a PowerData, fills the player list, and saves the blank backgrounds from pbGB
' and pbTotals before anything is drawn. Choosing an entry, whether by clicking, by typing, or by
' a reload from the hitters and pitchers options, raises SelectedIndexChanged. That handler takes
' the row at the same index in p.Players, and ShowGraph writes totals and left/center/right splits
' onto fresh copies of those backgrounds. Button1 passes the selected index to ShowOverview, which
' bounds the player's run of rows for frmStats.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports System.ComponentModel

Public Class frmBIPChart

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

	End Sub

    ''' <summary>
    ''' Holds the player rows. It is filled by Load and the two option handlers and read by index
    ''' from the selection handler and ShowOverview; it stays Nothing until the form's Load runs.
    ''' </summary>
    Private p As PowerData
    ''' <summary>
    ''' The blank field picture taken from pbGB before any chart replaces it. Every direction chart
    ''' starts from a clone of it, so text from an earlier player never carries over.
    ''' </summary>
    Private fieldImage As System.Drawing.Image
    ''' <summary>
    ''' The blank totals background, kept for the same reason as fieldImage.
    ''' </summary>
    Private totalsImage As System.Drawing.Image


    Private Sub frmBIPChart_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Showing and painting the form before the data load lets the window appear while p.Load
        ' runs; p.Load is handed the status bar's first panel.
        Me.Show()
        Me.Refresh()

        p = New PowerData()
        ' With sorting off, the list keeps the order in which p.Load added the entries. That is
        ' what lets SelectedIndex double as a row index into p.Players.
        cbPlayers.Sorted = False
        p.Load(cbPlayers, StatusBar1.Panels(0), PlayerType.Hitters)
        fieldImage = pbGB.Image
        totalsImage = pbTotals.Image
        ' Setting the index raises SelectedIndexChanged and draws the charts, which clone
        ' fieldImage and totalsImage, so both must be captured first. A file not found leaves the
        ' list empty, with no entry to select.
        If cbPlayers.Items.Count > 0 Then cbPlayers.SelectedIndex = 0
        cbHitters.Checked = True

    End Sub

    Private Sub Tester()


        Dim g As Graphics = Graphics.FromImage(pbGB.Image)

        g.DrawString("56%", New Font("Tahoma", 16, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 40, 60)

    End Sub

    Private Sub cbPlayers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPlayers.SelectedIndexChanged
        ' Reads the row at the combo's index, which matches p.Players only because the list is
        ' unsorted.
        Dim data As String() = CType(p.Players(cbPlayers.SelectedIndex), String())
        ShowGraph(data)

        'don't allow the 'overview' for a team - it wouldn't mean anything
        If data(17) = "+All Batters" Then
            ' Button1 opens the per-player overview.
            Button1.Enabled = False
        Else
            Button1.Enabled = True
        End If

    End Sub

    Private Sub ShowData(ByVal data As String())


    End Sub

    Private Sub ShowGraph(ByVal data As String())

        ' Column layout of a player row: 1-4 counts by type, 5-16 counts by direction (pop-ups
        ' 5-7, grounders 8-10, fly balls 11-13, line drives 14-16, each left/center/right), 17
        ' name, 20-23 hits by type, 24-35 hits by direction in the same order as 5-16.
        Dim GroundBalls As Integer = CInt(data(1))
        Dim GBHits As Integer = CInt(data(20))
        Dim FlyBalls As Integer = CInt(data(2))
        Dim FBHits As Integer = CInt(data(21))
        Dim PopUps As Integer = CInt(data(3))
        Dim PUHits As Integer = CInt(data(22))
        Dim LineDrives As Integer = CInt(data(4))
        Dim LDHits As Integer = CInt(data(23))

        ' Stays 0 when the player has no balls in play. The output then reads ".000" instead of
        ' dividing by zero.
        Dim babip As Decimal = 0

        If (GroundBalls + FlyBalls + PopUps + LineDrives) > 0 Then
            ' Integer / gives a Double, which is narrowed into the Decimal. For example, 24 hits
            ' over 80 balls gives 0.3, printed as ".300".
            babip = ((GBHits + FBHits + PUHits + LDHits) / (GroundBalls + FlyBalls + PopUps + LineDrives))
        End If

        'totals

        Dim totals As Image = totalsImage.Clone

        Dim g As Graphics = Graphics.FromImage(totals)

        g.DrawString("BABIP: " + babip.ToString(".000"), New Font("Tahoma", 10, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 80, 25)

        ' Each left label is one type's share of all balls in play, and "##.#%" scales by 100; 30
        ' of 80 shows "37.5%". These ratios are unguarded, so a zero denominator gives a Double
        ' NaN or Infinity as text rather than an exception.
        g.DrawString("Grounders: " + ((FlyBalls / (GroundBalls + FlyBalls + PopUps + LineDrives)).ToString("##.#%")), New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 55, 40)
        ' The right column at x 150 is hits divided by balls of one type, in ".000" form; 6 of 30
        ' shows "(.200)".
        g.DrawString("(" + ((FBHits / FlyBalls).ToString(".000")) + ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 150, 40)

        g.DrawString("Fly Balls: " + ((PopUps / (GroundBalls + FlyBalls + PopUps + LineDrives)).ToString("##.#%")), New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 55, 60)
        g.DrawString("(" + ((PUHits / PopUps).ToString(".000")) + ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 150, 60)

        g.DrawString("Popups: " + ((GroundBalls / (GroundBalls + FlyBalls + PopUps + LineDrives)).ToString("##.#%")), New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 55, 80)
        g.DrawString("(" + ((GBHits / GroundBalls).ToString(".000")) + ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 150, 80)

        g.DrawString("Line Drives: " + ((LineDrives / (GroundBalls + FlyBalls + PopUps + LineDrives)).ToString("##.#%")), New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 55, 100)
        g.DrawString("(" + ((LDHits / LineDrives).ToString(".000")) + ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 150, 100)


        ' Assigning the new image and calling Refresh repaints the box at once with this player's
        ' totals.
        pbTotals.Image = totals
        pbTotals.Refresh()

        'popups

        Dim PopUpsLeft As Integer = CInt(data(5))
        Dim PopUpsCenter As Integer = CInt(data(6))
        Dim PopUpsRight As Integer = CInt(data(7))

        Dim PULHits As Integer = CInt(data(24))
        Dim PUCHits As Integer = CInt(data(25))
        Dim PURHits As Integer = CInt(data(26))

        Dim pu As Graphics
        ' Each of the four direction charts clones the saved field, not a picture box's current
        ' image, so drawing one never stacks on another.
        Dim popupsImage As Image = fieldImage.Clone
        pu = Graphics.FromImage(popupsImage)

        ' Each direction gets three lines: a 14-point share of this type's balls, an 8-point
        ' count, then hits per ball. For 10/20/10 with 3 left-side hits, the left slot reads
        ' "25%", "(10)", "(.300)". The left and right slots sit at y 60 and the center one higher
        ' at y 30.
        pu.DrawString(((PopUpsLeft / (PopUpsLeft + PopUpsCenter + PopUpsRight)).ToString("##.#%")), New Font("Tahoma", 14, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 35, 60)
        pu.DrawString("(" & PopUpsLeft.ToString & ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 45, 80)
        pu.DrawString("(" & ((PULHits / PopUpsLeft).ToString(".000")) & ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 45, 95)

        pu.DrawString(((PopUpsCenter / (PopUpsLeft + PopUpsCenter + PopUpsRight)).ToString("##.#%")), New Font("Tahoma", 14, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 85, 30)
        pu.DrawString("(" & PopUpsCenter.ToString & ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 95, 50)
        pu.DrawString("(" & ((PUCHits / PopUpsCenter).ToString(".000")) & ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 95, 65)

        pu.DrawString(((PopUpsRight / (PopUpsLeft + PopUpsCenter + PopUpsRight)).ToString("##.#%")), New Font("Tahoma", 14, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 135, 60)
        pu.DrawString("(" & PopUpsRight.ToString & ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 145, 80)
        pu.DrawString("(" & ((PURHits / PopUpsRight).ToString(".000")) & ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 145, 95)

        ' Replacing the image leaves the saved background unchanged for the next selection.
        pbPop.Image = popupsImage
        pbPop.Refresh()


        'grounders

        Dim GBLeft As Integer = CInt(data(8))
        Dim GBCenter As Integer = CInt(data(9))
        Dim GBRight As Integer = CInt(data(10))

        Dim GBLHits As Integer = CInt(data(27))
        Dim GBCHits As Integer = CInt(data(28))
        Dim GBRHits As Integer = CInt(data(29))

        Dim gb As Graphics
        Dim grounders As Image = fieldImage.Clone
        gb = Graphics.FromImage(grounders)

        gb.DrawString(((GBLeft / (GBLeft + GBCenter + GBRight)).ToString("##.#%")), New Font("Tahoma", 14, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 35, 60)
        gb.DrawString("(" & GBLeft.ToString & ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 45, 80)
        gb.DrawString("(" & ((GBLHits / GBLeft).ToString(".000")) & ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 45, 95)

        gb.DrawString(((GBCenter / (GBLeft + GBCenter + GBRight)).ToString("##.#%")), New Font("Tahoma", 14, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 85, 30)
        gb.DrawString("(" & GBCenter.ToString & ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 95, 50)
        gb.DrawString("(" & ((GBCHits / GBCenter).ToString(".000")) & ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 95, 65)

        gb.DrawString(((GBRight / (GBLeft + GBCenter + GBRight)).ToString("##.#%")), New Font("Tahoma", 14, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 135, 60)
        gb.DrawString("(" & GBRight.ToString & ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 145, 80)
        gb.DrawString("(" & ((GBRHits / GBRight).ToString(".000")) & ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 145, 95)

        ' pbGB is the box the blank field was captured from. From here on it shows a drawn chart,
        ' which is why fieldImage must be saved in Load before the first draw.
        pbGB.Image = grounders
        pbGB.Refresh()


        'flyballs

        Dim FBLeft As Integer = CInt(data(11))
        Dim FBCenter As Integer = CInt(data(12))
        Dim FBRight As Integer = CInt(data(13))

        Dim FBLHits As Integer = CInt(data(30))
        Dim FBCHits As Integer = CInt(data(31))
        Dim FBRHits As Integer = CInt(data(32))

        Dim fb As Graphics
        Dim flyballsImage As Image = fieldImage.Clone
        fb = Graphics.FromImage(flyballsImage)

        fb.DrawString(((FBLeft / (FBLeft + FBCenter + FBRight)).ToString("##.#%")), New Font("Tahoma", 14, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 35, 60)
        fb.DrawString("(" & FBLeft.ToString & ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 45, 80)
        fb.DrawString("(" & ((FBLHits / FBLeft).ToString(".000")) & ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 45, 95)

        fb.DrawString(((FBCenter / (FBLeft + FBCenter + FBRight)).ToString("##.#%")), New Font("Tahoma", 14, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 85, 30)
        fb.DrawString("(" & FBCenter.ToString & ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 95, 50)
        fb.DrawString("(" & ((FBCHits / FBCenter).ToString(".000")) & ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 95, 65)

        fb.DrawString(((FBRight / (FBLeft + FBCenter + FBRight)).ToString("##.#%")), New Font("Tahoma", 14, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 135, 60)
        fb.DrawString("(" & FBRight.ToString & ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 145, 80)
        fb.DrawString("(" & ((FBRHits / FBRight).ToString(".000")) & ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 145, 95)

        pbFly.Image = flyballsImage
        pbFly.Refresh()


        'line drives

        Dim LDLeft As Integer = CInt(data(14))
        Dim LDCenter As Integer = CInt(data(15))
        Dim LDRight As Integer = CInt(data(16))

        Dim LDLHits As Integer = CInt(data(33))
        Dim LDCHits As Integer = CInt(data(34))
        Dim LDRHits As Integer = CInt(data(35))

        Dim ld As Graphics
        Dim linedrivesImage As Image = fieldImage.Clone
        ld = Graphics.FromImage(linedrivesImage)

        ld.DrawString(((LDLeft / (LDLeft + LDCenter + LDRight)).ToString("##.#%")), New Font("Tahoma", 14, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 35, 60)
        ld.DrawString("(" & LDLeft.ToString & ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 45, 80)
        ld.DrawString("(" & ((LDLHits / LDLeft).ToString(".000")) & ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 45, 95)

        ld.DrawString(((LDCenter / (LDLeft + LDCenter + LDRight)).ToString("##.#%")), New Font("Tahoma", 14, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 85, 30)
        ld.DrawString("(" & LDCenter.ToString & ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 95, 50)
        ld.DrawString("(" & ((LDCHits / LDCenter).ToString(".000")) & ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 95, 65)

        ld.DrawString(((LDRight / (LDLeft + LDCenter + LDRight)).ToString("##.#%")), New Font("Tahoma", 14, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 135, 60)
        ld.DrawString("(" & LDRight.ToString & ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 145, 80)
        ld.DrawString("(" & ((LDRHits / LDRight).ToString(".000")) & ")", New Font("Tahoma", 8, FontStyle.Regular), New SolidBrush(Color.AntiqueWhite), 145, 95)


        pbLD.Image = linedrivesImage
        pbLD.Refresh()

    End Sub


    Private Sub MenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        ' Ends the application, not just this form.
        Application.Exit()
    End Sub

    ' comes with the combobox and handles autoselect
    Private Sub cbPlayers_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbPlayers.KeyPress
        ' ignore keys like BACKSPACE, DEL and other control characters
        If Char.IsControl(e.KeyChar) Then Exit Sub
        With cbPlayers
            ' let's see what string we're looking for
            Dim searchString As String = .Text.Substring(0, .SelectionStart) & e.KeyChar
            Dim index As Integer = .FindStringExact(searchString)
            ' if not found, then use FindString
            If index = -1 Then index = .FindString(searchString)
            ' did we find something?
            If index <> -1 Then
                ' auto-complete the text
                .SelectedIndex = index
                ' select it from the point of the searchstring
                .SelectionStart = searchString.Length
                ' Highlights the completed tail after the typed prefix, so the next key press
                ' replaces it. Changing SelectedIndex above also raises SelectedIndexChanged and
                ' redraws the charts.
                .SelectionLength = .Text.Length - .SelectionStart
                ' don't let the control process the key
                e.Handled = True
            End If
        End With
    End Sub

	Private Sub StatusBar1_PanelClick(ByVal sender As Object, ByVal e As System.Windows.Forms.StatusBarPanelClickEventArgs) Handles StatusBar1.PanelClick

	End Sub

	Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

	End Sub
	
	Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
		' Hands the string to the shell, which opens it with the program registered for it.
		Process.Start("http:\\baseballblog.example") 
	End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        ' Shown modally, so this form waits until it is closed.
        Dim f As New frmAbout
        f.ShowDialog()
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Process.Start("http:\\www.baseballprospectus.com")

    End Sub

    Private Sub cbHitters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbHitters.CheckedChanged
        ' Until Load has created p, this does nothing. CheckedChanged fires on unchecking as well,
        ' and the Checked test makes only the newly checked option reload the list.
        If Not p Is Nothing And cbHitters.Checked = True Then
            p.Load(cbPlayers, StatusBar1.Panels(0), PlayerType.Hitters)
            ' Selecting the first entry raises SelectedIndexChanged, which redraws the charts for
            ' the new list, if it was found.
            If cbPlayers.Items.Count > 0 Then cbPlayers.SelectedIndex = 0
            cbPlayers.Focus()
        End If
    End Sub

    Private Sub cbPitchers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbPitchers.CheckedChanged
        ' Same guard as the hitters handler, loading the pitcher list instead.
        If Not p Is Nothing And cbPitchers.Checked = True Then
            p.Load(cbPlayers, StatusBar1.Panels(0), PlayerType.Pitchers)
            ' Selecting the first entry redraws the charts for the new list, when the list is not
            ' empty.
            If cbPlayers.Items.Count > 0 Then cbPlayers.SelectedIndex = 0
            cbPlayers.Focus()
        End If
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' With the list empty, or a typed text that names no entry, nothing is picked (-1).
        If cbPlayers.SelectedIndex <> -1 Then ShowOverview(cbPlayers.SelectedIndex)
    End Sub

    ''' <summary>
    ''' Finds the run of rows sharing this row's name (column 17), looking at most 10 rows each way,
    ''' and opens the grid on that run. It relies on a player's rows being next to each other in
    ''' p.Players.
    ''' </summary>
    Private Sub ShowOverview(ByVal i As Integer)

        'stats variables
        Dim currentRow As Integer
        Dim start As Integer
        Dim [end] As Integer
        Dim playerName As String


        ' Column 17 holds the name that ties a player's rows together.
        playerName = p.Players(i)(17)
        [end] = i
        start = i

        ' An exception inside either loop leaves through the empty Catch, keeping the bound set
        ' last. Reading past either end of the list is one such case.
        Try
            ' The first row that names another player ends the run. Each matching row moves end on,
            ' so a run that fills the window or meets the last row ends at its last row read.
            For currentRow = i To i + 10

                If p.Players(currentRow)(17) = playerName Then
                    [end] = currentRow
                Else
                    [end] = currentRow - 1
                    Exit Try
                End If

            Next

        Catch ex As Exception


        End Try

        Try
            ' Walks back up to 10 rows; the first row with another name puts start just after it.
            ' For rows 4-7 named X and i = 5, row 3 differs, so start = 4. The forward loop gives
            ' end = 7. When i = 0, reading row -1 fails and start stays 0.
            For currentRow = i To i - 10 Step -1

                If p.Players(currentRow)(17) = playerName Then
                    start = currentRow
                Else
                    start = currentRow + 1
                    Exit Try
                End If

            Next

        Catch ex As Exception


        End Try

        ' The grid form gets the bounds of the player's run and the full player list.
        Dim f As New frmStats(start, [end], p.Players)
        ' The grid opens modally on rows start to end inclusive.
        f.ShowDialog()

    End Sub

End Class
