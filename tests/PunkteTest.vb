''' <summary>
''' Checks how punkter adds points and raises the level. Without CheckBox1, points go in unscaled
''' and Label9 stays as it is. With it checked, the level climbs as soon as the score reaches its
''' mark, Timer1 gets shorter by 70 ms a level (2 gives 730), and the level stops at 9.
''' </summary>
Public Class PunkteTest
    <Fact>
    Public Sub WithoutRisingSpeedPointsAreNotScaledAndLevelStays()
        Dim f As Form1 = Starte()
        Try
            f.Label9.Text = "5"
            f.Label7.Text = "50000"
            f.punkter(120)
            Assert.Equal("50120", f.Label7.Text)
            Assert.Equal("5", f.Label9.Text)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub LevelClimbsExactlyAtItsThreshold()
        Dim f As Form1 = Starte()
        Try
            f.CheckBox1.Checked = True
            f.Label7.Text = "1089"
            ' 10 points count as 11 here, landing exactly on 1100. Then 91 count as 100, landing
            ' on 1200 and level 2.
            f.punkter(10)
            Assert.Equal({"1100", "1"}, {f.Label7.Text, f.Label9.Text})
            f.punkter(91)
            Assert.Equal({"1200", "2"}, {f.Label7.Text, f.Label9.Text})
            Assert.Equal(730, f.Timer1.Interval)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub LevelStopsAtNine()
        Dim f As Form1 = Starte()
        Try
            f.CheckBox1.Checked = True
            f.Label9.Text = "9"
            f.Label7.Text = "900000"
            ' At level 9, 10 points count as 19. The level cannot rise, and Timer1 is left at 800.
            f.punkter(10)
            Assert.Equal({"900019", "9"}, {f.Label7.Text, f.Label9.Text})
            Assert.Equal(800, f.Timer1.Interval)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
