''' <summary>
''' Plays the three goal modes to their end: clearing the prefilled blocks, reaching a points
''' target, and running out of time. Spiel starts a game, stops Timer1 and sets the private clock
''' one second short before calling Timer3_Tick, so the clock shows the given seconds. Hoechstwert
''' then records the highest number Label7 ever shows, catching the final score with any bonus even
''' if the label changes later. Antworte answers the name prompt, so each result ends up in
''' highscore.xml.
''' </summary>
Public Class ModusTest
    ''' <summary>Starts a game in the given mode with the clock set to the given seconds.</summary>
    Private Sub Spiel(ByVal modus As RadioButton, ByVal f As Form1, ByVal sekunden As Integer)
        modus.Checked = True
        f.Button2.PerformClick()
        f.Timer1.Stop()
        Setze(f, "zeit", TimeSpan.FromSeconds(sekunden - 1))
        Rufe(f, "Timer3_Tick", Nothing, EventArgs.Empty)
    End Sub

    Private Function Hoechstwert(ByVal f As Form1) As Func(Of Double)
        Dim hoechst As Double = 0
        AddHandler f.Label7.TextChanged, Sub() hoechst = Math.Max(hoechst, Val(f.Label7.Text))
        Return Function() hoechst
    End Function

    <Fact>
    Public Sub ClearingModeIsWonWhenNoPrefilledBlockIsLeft()
        Dim f As Form1 = Starte()
        Try
            f.RadioButton2.Checked = True
            ' In clearing mode CheckBox2 stays checked even when unchecked in code. The starting
            ' height is set to 2 rows.
            f.CheckBox2.Checked = False
            Assert.True(f.CheckBox2.Checked)
            f.NumericUpDown2.Value = 2
            Spiel(f.RadioButton2, f, 150)
            Dim hoechst As Func(Of Double) = Hoechstwert(f)
            Antworte(f, "Bea")
            ' While cells holding 4 remain, punkter(0) keeps the game running. Once all of them
            ' are removed, the next call ends it as won.
            f.punkter(0)
            Assert.True(Feld(f, "spiel"))
            Dim m As Integer(,) = Brett(f)
            For x As Integer = 0 To 9
                For y As Integer = 0 To 17
                    If m(x, y) = 4 Then m(x, y) = 0
                Next
            Next
            f.punkter(0)
            Assert.Equal("Frei geräumt!", f.Label17.Text)
            ' The 2 starting rows pay 100 each, and the win lifts the peak to 1200. Height 2 over
            ' 150 s, or 2.5 minutes, gives the stored 0.8.
            Assert.Equal(1200, hoechst())
            Dim rang As Xml.XmlNode = Liste("hoehe")(0)
            Assert.Equal("Bea", rang.Attributes("Name").Value)
            Assert.Equal("0.8", rang.Attributes("Hoehe_Zeit").Value)
            Assert.Equal("2", rang.Attributes("Hoehe").Value)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub PointsModeIsWonAtTargetWithoutBonusAndSoundsTheWin()
        Dim f As Form1 = Starte()
        Try
            Spiel(f.RadioButton3, f, 90)
            Dim hoechst As Func(Of Double) = Hoechstwert(f)
            Antworte(f, "Cem")
            ' 1980 + 10 stays short of the target, so play goes on. 20 more reaches 2010 and
            ' prints 01_glok.wav. The peak of exactly 2010 shows no bonus was added, and 2010 over
            ' 1.5 minutes gives 1340.
            f.Label7.Text = "1980"
            f.punkter(10)
            Assert.True(Feld(f, "spiel"))
            Dim aus As String = Hoere(Sub() f.punkter(20))
            Assert.Contains("Play " & Ordner & "\sound\01_glok.wav", aus)
            Assert.Equal("Punktzahl erreicht!", f.Label17.Text)
            Assert.Equal(2010, hoechst())
            Assert.Equal("1340", Liste("punkte")(0).Attributes("Punkte_Zeit").Value)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub TimeModeEndsWhenMinutesHavePassedWithBonus()
        Dim f As Form1 = Starte()
        Try
            ' At 59 s, the next Timer3 tick reaches the full minute. The score rises from 0 to
            ' 1000 through the bonus alone, and 1000 is stored as Punkte_Zeit.
            Spiel(f.RadioButton4, f, 59)
            Dim hoechst As Func(Of Double) = Hoechstwert(f)
            Antworte(f, "Dan")
            Assert.True(Feld(f, "spiel"))
            Rufe(f, "Timer3_Tick", Nothing, EventArgs.Empty)
            Assert.Equal("Zeit ist um!", f.Label17.Text)
            Assert.Equal(1000, hoechst())
            Assert.Equal("1000", Liste("zeit")(0).Attributes("Punkte_Zeit").Value)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
