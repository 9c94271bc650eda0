''' <summary>
''' Runs whole games through the form's timers and keys. Timer1 drops the piece a row per tick, keys
''' sent to TextBox1 move, turn and drop it, Timer2 redraws PictureBox1, and Timer3 runs the clock.
''' The tests stop Timer1 and call the private tick handlers themselves, so each step is
''' deterministic, then read the board and piece by reflection. Rising speed, starting height, pause
''' and the quit question are covered too.
''' </summary>
Public Class SpielTest
    <Fact>
    Public Sub EndlessGameFallsMovesDropsAndEndsWhenSpawnIsBlocked()
        Dim f As Form1 = Starte()
        Try
            f.Button2.PerformClick()
            Assert.True(f.Panel1.Visible AndAlso f.Timer1.Enabled AndAlso f.Timer2.Enabled AndAlso f.Timer3.Enabled)
            f.Timer1.Stop()
            Dim start As Point() = Stein(f)
            ' One tick lowers the piece one row. Left and Right each move it one column, and Down
            ' moves it one row.
            Rufe(f, "Timer1_Tick", Nothing, EventArgs.Empty)
            Assert.Equal(start(0).Y + 1, Stein(f)(0).Y)
            Taste(f, Keys.Left)
            Assert.Equal(start(0).X - 1, Stein(f)(0).X)
            Taste(f, Keys.Right)
            Taste(f, Keys.Down)
            Assert.Equal(New Point(start(0).X, start(0).Y + 2), Stein(f)(0))
            ' Each Timer2 tick puts a new image in PictureBox1 and disposes the old one, so
            ' reading the earlier bitmap throws ArgumentException.
            Rufe(f, "Timer2_Tick", Nothing, EventArgs.Empty)
            Dim bild As Image = f.PictureBox1.Image
            Rufe(f, "Timer2_Tick", Nothing, EventArgs.Empty)
            Assert.Throws(Of ArgumentException)(Function() bild.Width)

            ' Space drops the piece. Its four blocks settle as 2s within rows 14 to 17, and a new
            ' piece appears with its top block on row 0.
            Taste(f, Keys.Space)
            Warte(100)
            Dim m As Integer(,) = Brett(f)
            Assert.Equal(4, Enumerable.Range(0, 10).Sum(Function(x) Enumerable.Range(14, 4).Count(Function(y) m(x, y) = 2)))
            Assert.Equal(0, Stein(f).Min(Function(p) p.Y))

            ' Filling the free cells of columns 2 to 5 in rows 0 to 2 leaves the next piece no
            ' room. The tick then ends the game: Timer1 stops, the highscore panel opens and Anna
            ' becomes rank 1.
            For x As Integer = 2 To 5
                For y As Integer = 0 To 2
                    If m(x, y) = 0 Then m(x, y) = 2
                Next
            Next
            Antworte(f, "Anna")
            Rufe(f, "Timer1_Tick", Nothing, EventArgs.Empty)
            Assert.Equal("alles voll...", f.Label17.Text)
            Assert.False(f.Timer1.Enabled)
            Assert.True(f.Panel6.Visible)
            Assert.Equal("Anna", Liste("unendlich")(0).Attributes("Name").Value)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub RisingSpeedShortensTickScalesPointsAndClimbs()
        Dim f As Form1 = Starte()
        Try
            f.CheckBox1.Checked = True
            f.NumericUpDown1.Value = 4
            f.Button2.PerformClick()
            f.Timer1.Stop()
            ' Starting at level 4 gives 870 − 4 × 70 = 590 ms.
            Assert.Equal(590, f.Timer1.Interval)
            Assert.Equal("4", f.Label9.Text)
            f.Label7.Text = "9500"
            ' At level 4, 100 points count 1.4 times, which is 140. That makes 9640 and level 5,
            ' so Timer1 drops to 520.
            f.punkter(100)
            Assert.Equal("9640", f.Label7.Text)
            Assert.Equal("5", f.Label9.Text)
            Assert.Equal(520, f.Timer1.Interval)
            Dim m As Integer(,) = Brett(f)
            For x As Integer = 0 To 9
                m(x, 16) = 2
                m(x, 17) = 2
            Next
            ' zeilen runs on its own thread while the loop keeps pumping messages until the thread
            ' ends. Two full rows pay 2 × 60, times 1.5 at level 5, giving 180 and 9820.
            Dim zeilen As New Threading.Thread(AddressOf f.zeilen)
            zeilen.Start()
            Do
                Warte(50)
            Loop While zeilen.IsAlive
            Assert.Equal("9820", f.Label7.Text)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub StartingHeightFillsBottomRowsAndPays100ARow()
        Dim f As Form1 = Starte()
        Try
            f.CheckBox2.Checked = True
            f.NumericUpDown2.Value = 3
            f.Button2.PerformClick()
            f.Timer1.Stop()
            Dim m As Integer(,) = Brett(f)
            ' Three starting rows put 4s into rows 15 to 17 only, with 1 to 7 blocks per row so
            ' that no row is full. Each row pays 100.
            For y As Integer = 0 To 17
                Dim z As Integer = y
                Dim n As Integer = Enumerable.Range(0, 10).Count(Function(x) m(x, z) = 4)
                If y >= 15 Then Assert.InRange(n, 1, 7) Else Assert.Equal(0, n)
            Next
            Assert.Equal("300", f.Label7.Text)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub PauseStopsTimersAndKeysUntilResumed()
        Dim f As Form1 = Starte()
        Try
            f.Button2.PerformClick()
            ' Button5 shows Label10, stops all three timers and makes the keys do nothing, and a
            ' second press undoes all of it.
            f.Button5.PerformClick()
            Assert.True(f.Label10.Visible)
            Assert.False(f.Timer1.Enabled OrElse f.Timer2.Enabled OrElse f.Timer3.Enabled)
            Dim vor As Point() = Stein(f)
            Taste(f, Keys.Left)
            Assert.Equal(vor, Stein(f))
            f.Button5.PerformClick()
            Assert.False(f.Label10.Visible)
            Assert.True(f.Timer1.Enabled AndAlso f.Timer2.Enabled AndAlso f.Timer3.Enabled)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub QuitWithYesEndsEndlessGameAndRecordsScore()
        Dim f As Form1 = Starte()
        Try
            f.Button2.PerformClick()
            f.Label7.Text = "420"
            ' Button1's question box and the name panel wait for an answer, so both replies are
            ' set up before the click. Yes ends the game, records 420 as rank 1 and resets Label7
            ' to 0.
            Antworte(f, "Eva")
            Bestaetige("Yes")
            f.Button1.PerformClick()
            Assert.False(f.Timer1.Enabled OrElse f.Timer3.Enabled)
            Assert.True(f.Panel6.Visible)
            Assert.Equal("0", f.Label7.Text)
            Assert.Equal("420", Liste("unendlich")(0).Attributes("Punkte").Value)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub QuitAnsweredNoKeepsTheGamePaused()
        Dim f As Form1 = Starte()
        Try
            f.Button2.PerformClick()
            Antworte(f, "Udo")
            ' No keeps the game running but paused.
            Bestaetige("No")
            f.Button1.PerformClick()
            Assert.True(Feld(f, "spiel") AndAlso f.Panel1.Visible AndAlso f.Label10.Visible)
            Assert.False(f.Panel6.Visible)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
