' The tests drive one UI thread's forms, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class JobTests

    ' power.csv rows, in file order: 0-2 Adams Tom (2003-2005), 3-4 Baker Sam, 5 +All Batters,
    ' 6-7 Carter Joe, 8-10 Dunn Eli (2002-2004).

    ' The program reads its data from the working directory, which is the build output folder.
    ' Given text, it runs instead in a folder whose power.csv ends with that text and which has no
    ' pitchers.csv.
    Private Function OpenMain(Optional ByVal added As String = Nothing) As frmBIPChart
        Dim folder = AppDomain.CurrentDomain.BaseDirectory
        If added IsNot Nothing Then
            folder = Directory.CreateDirectory(Path.Combine(folder, "other")).FullName
            File.WriteAllText(Path.Combine(folder, "power.csv"), File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "power.csv")) & added)
        End If
        Directory.SetCurrentDirectory(folder)
        Dim f As New frmBIPChart
        f.Show()
        Return f
    End Function

    ' The ARGB value of every pixel of a picture.
    Private Function Pixels(ByVal img As Image) As Integer()
        Dim b As New Bitmap(img)
        Return (From x In Enumerable.Range(0, b.Width) From y In Enumerable.Range(0, b.Height) Select b.GetPixel(x, y).ToArgb()).ToArray()
    End Function

    ' Runs click, which opens a modal T (the last form opened); close is run on the dialog once it
    ' shows, and the dialog is returned after it has closed. A dialog that close leaves open is closed
    ' on the next tick, so a failing test ends rather than waits.
    Private Function Dialog(Of T As Form)(ByVal click As Action, ByVal close As Action(Of T)) As T
        Dim shown As T = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   If shown IsNot Nothing Then
                                       shown.Close()
                                   Else
                                       shown = Application.OpenForms.OfType(Of T)().LastOrDefault()
                                       If shown IsNot Nothing Then close(shown)
                                   End If
                               End Sub
        timer.Start()
        click()
        timer.Dispose()
        Return shown
    End Function

    ' Clicks Grid Display and returns the grid it showed.
    Private Function OpenGrid(ByVal f As frmBIPChart) As frmStats
        Return Dialog(Of frmStats)(AddressOf f.Button1.PerformClick, Sub(d) d.Close())
    End Function

    ' The grid's rows, each as its cells joined by spaces.
    Private Function GridRows(ByVal stats As frmStats) As String()
        Return (From r In stats.DataGridView1.Rows.Cast(Of DataGridViewRow)()
                Select String.Join(" ", From c In stats.DataGridView1.Columns.Cast(Of DataGridViewColumn)() Select r.Cells(c.Index).Value)).ToArray()
    End Function

    ' Types a key into cbPlayers as the keyboard does; returns whether the program took the key.
    Private Function TypeKey(ByVal f As frmBIPChart, ByVal key As Char) As Boolean
        Dim e As New KeyPressEventArgs(key)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.cbPlayers, {e})
        Return e.Handled
    End Function

    <Fact>
    Public Sub StartLoadsHittersAndChartsTheFirstEntry()
        Using f = OpenMain()
            Assert.Equal(11, f.cbPlayers.Items.Count)
            Assert.Equal("Adams Tom NYA 2003", f.cbPlayers.Text)
            Assert.Equal("Ready", f.StatusBar1.Panels(0).Text)
            Assert.True(f.Button1.Enabled)
            For Each pb In {f.pbTotals, f.pbGB, f.pbFly, f.pbPop, f.pbLD}
                Assert.True(Pixels(pb.Image).Distinct().Count() > 1, pb.Name & " is blank")
            Next
        End Using
        ' A short line and a blank line at the end of the file are no player rows.
        Using f = OpenMain("1,2,3" & vbLf & vbLf)
            Assert.Equal(11, f.cbPlayers.Items.Count)
            Assert.Equal("Ready", f.StatusBar1.Panels(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub PickingAnEntryRedrawsAndTheLeagueRowHasNoGrid()
        Using f = OpenMain()
            Dim pictures = {f.pbTotals, f.pbGB, f.pbFly, f.pbPop, f.pbLD}
            Dim before = pictures.Select(Function(pb) Pixels(pb.Image)).ToArray()
            f.cbPlayers.SelectedIndex = 5
            For i = 0 To pictures.Length - 1
                Assert.NotEqual(before(i), Pixels(pictures(i).Image))
            Next
            Assert.False(f.Button1.Enabled)
            f.cbPlayers.SelectedIndex = 3
            Assert.True(f.Button1.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TypeAheadJumpsToTheFirstMatchAndSelectsTheRest()
        Using f = OpenMain()
            f.cbPlayers.SelectionStart = 0
            Assert.True(TypeKey(f, "D"c))
            Assert.Equal(8, f.cbPlayers.SelectedIndex)
            Assert.Equal(1, f.cbPlayers.SelectionStart)
            Assert.Equal("unn Eli TEX 2002", f.cbPlayers.SelectedText)
            ' "Dx" starts no item, and a control key is never matched: both are typed as usual.
            Assert.False(TypeKey(f, "x"c))
            Assert.False(TypeKey(f, ControlChars.Back))
            Assert.Equal(8, f.cbPlayers.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub TypeButtonsSwitchBetweenPitchersAndHitters()
        Using f = OpenMain()
            Dim hitter = Pixels(f.pbTotals.Image)
            f.cbPitchers.Checked = True
            Assert.Equal(8, f.cbPlayers.Items.Count)
            Assert.Equal("Evans Ray ATL 2004", f.cbPlayers.Text)
            Assert.NotEqual(hitter, Pixels(f.pbTotals.Image))
            f.cbHitters.Checked = True
            Assert.Equal(11, f.cbPlayers.Items.Count)
            Assert.Equal("Adams Tom NYA 2003", f.cbPlayers.Text)
            Assert.Equal(hitter, Pixels(f.pbTotals.Image))
        End Using
    End Sub

    <Fact>
    Public Sub GridDisplayBreaksDownEachSeasonOfThePlayer()
        Using f = OpenMain()
            f.cbPlayers.SelectedIndex = 4
            Dim stats = OpenGrid(f)
            Assert.Equal("Breakdown for Baker Sam", stats.Text)
            ' 2004: 103 hits on 331 balls (37 pop-ups, 117 grounders, 93 fly balls, 84 liners);
            ' 2005: 145 on 453 (44, 169, 148, 92).
            Assert.Equal({"2004 CHN .311 35.3% 28.1% 25.4% 11.2%", "2005 CHN .320 37.3% 32.7% 20.3% 9.7%"}, GridRows(stats))
        End Using
    End Sub

    <Fact>
    Public Sub GridDisplayKeepsTheWholeRunAtEitherEndOfTheList()
        Using f = OpenMain()
            f.cbPlayers.SelectedIndex = 2
            Assert.Equal({"2003", "2004", "2005"}, GridRows(OpenGrid(f)).Select(Function(r) r.Split(" "c)(0)))
            f.cbPlayers.SelectedIndex = 8
            Assert.Equal({"2002", "2003", "2004"}, GridRows(OpenGrid(f)).Select(Function(r) r.Split(" "c)(0)))
        End Using
    End Sub

    <Fact>
    Public Sub AMissingFileIsNamedAndTheOtherTypeStillLoads()
        Using f = OpenMain("")
            Dim box = Dialog(Of Form)(Sub() f.cbPitchers.Checked = True, Sub(d) d.Close())
            Assert.Equal("BIPChart", box.Text)
            Assert.Empty(f.cbPlayers.Items)
            ' With the list empty no entry is picked, and Grid Display opens nothing.
            Assert.Null(OpenGrid(f))
            f.cbHitters.Checked = True
            Assert.Equal(11, f.cbPlayers.Items.Count)
            Assert.Equal("Adams Tom NYA 2003", f.cbPlayers.Text)
        End Using
        ' Started with no power.csv, the window opens on an empty list once the message is closed.
        File.Delete("power.csv")
        Dim g As New frmBIPChart
        Assert.NotNull(Dialog(Of Form)(AddressOf g.Show, Sub(d) d.Close()))
        Assert.Empty(g.cbPlayers.Items)
        g.Dispose()
    End Sub

    <Fact>
    Public Sub HelpAboutOpensTheAboutBoxAndItsButtonClosesIt()
        Using f = OpenMain()
            Dim about = Dialog(Of frmAbout)(AddressOf f.MenuItem4.PerformClick, Sub(d) d.btnOK.PerformClick())
            Assert.NotNull(about)
            Assert.Equal(DialogResult.OK, about.DialogResult)
        End Using
    End Sub

    <Fact>
    Public Sub FileExitClosesTheProgram()
        Dim f = OpenMain()
        f.MenuItem2.PerformClick()
        Assert.Empty(Application.OpenForms)
    End Sub
End Class
