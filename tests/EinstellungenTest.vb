Imports System.IO

Public Class EinstellungenTest
    <Fact>
    Public Sub SoundSettingsPauseSwitchEffectsAndKeepMusicInStep()
        Dim f As Form1 = Starte()
        Try
            ' Button2 starts a game and Button4 opens the settings panel, which also shows
            ' Label10, the pause marker.
            f.Button2.PerformClick()
            f.Button4.PerformClick()
            Assert.True(f.Panel3.Visible AndAlso f.Label10.Visible)
            ' Unchecking CheckBox3 clears the private sound flag, so sound effects are switched
            ' off.
            f.CheckBox3.Checked = False
            Assert.False(Feld(f, "sound"))
            ' Checking Ri2 also checks R2 and unchecks R1. It prints the Play line for 02_hekt.mp3
            ' at once and sets Timer4 to 3524 ms, and each later Timer4 tick prints that line
            ' again.
            Dim aus As String = Hoere(Sub() f.Ri2.Checked = True)
            Assert.True(f.R2.Checked AndAlso Not f.R1.Checked)
            Assert.Contains("Play " & Ordner & "\sound\02_hekt.mp3", aus)
            Assert.Equal(3524, f.Timer4.Interval)
            aus = Hoere(Sub() Rufe(f, "Timer4_Tick", Nothing, EventArgs.Empty))
            Assert.Contains("Play " & Ordner & "\sound\02_hekt.mp3", aus)
            ' R3 keeps Ri3 in step, stops Timer4 and leaves the back field empty.
            f.R3.Checked = True
            Assert.True(f.Ri3.Checked)
            Assert.False(f.Timer4.Enabled)
            Assert.Null(Feld(f, "back"))
            ' Button7 hides the settings panel.
            f.Button7.PerformClick()
            Assert.False(f.Panel3.Visible)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub EffectsSoundOnRowRotateAndDropUnlessSwitchedOff()
        Dim f As Form1 = Starte()
        Try
            f.Button2.PerformClick()
            ' Timer1 is stopped so the piece moves only by the keys sent here.
            f.Timer1.Stop()
            ' With formt 2 the piece can turn, so Up prints ELBOUNCE. Space drops the piece and
            ' prints STATIC, and the wait gives the drop time to finish.
            Setze(f, "formt", 2)
            Dim aus As String = Hoere(Sub()
                                          Taste(f, Keys.Up)
                                          Taste(f, Keys.Space)
                                          Warte(100)
                                      End Sub)
            Assert.Contains("Play " & Ordner & "\sound\ELBOUNCE.wav", aus)
            Assert.Contains("Play " & Ordner & "\sound\STATIC.wav", aus)
            ' Filling row 17 gives exactly one full row. Starting from 0 points, zeilen prints
            ' ELECTRI and leaves 60, the pay for one row without rising speed.
            Dim m As Integer(,) = Brett(f)
            For x As Integer = 0 To 9
                m(x, 17) = 2
            Next
            f.Label7.Text = "0"
            aus = Hoere(Sub() f.zeilen())
            Assert.Contains("Play " & Ordner & "\sound\ELECTRI.wav", aus)
            Assert.Equal("60", f.Label7.Text)
            ' With effects off a drop prints no Play line. The wait lets the drop finish before
            ' the form is disposed.
            f.CheckBox3.Checked = False
            Assert.DoesNotContain("Play", Hoere(Sub() Taste(f, Keys.Space)))
            Warte(100)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ClosingSavesSettingsAndNextStartRestoresThem()
        Dim f As Form1 = Starte()
        ' Every setting is moved off its default, so the restarted form can show that each one was
        ' saved.
        f.RadioButton3.Checked = True
        f.ComboBox1.SelectedItem = "5000"
        f.ComboBox2.SelectedItem = "10"
        f.NumericUpDown1.Value = 3
        f.CheckBox1.Checked = True
        f.NumericUpDown2.Value = 2
        f.CheckBox2.Checked = True
        f.R2.Checked = True
        f.Label7.Text = "500"
        f.Label8.Text = "00:03:00"
        Dim haengt As Boolean
        ' verloren waits for the player. If it is still waiting after 3 s, this timer sets weiter
        ' and a name to free it, and haengt records that this was needed.
        Dim notfall As New Timer() With {.Interval = 3000}
        AddHandler notfall.Tick,
            Sub()
                notfall.Stop()
                haengt = True
                Setze(f, "weiter", True)
                Setze(f, "spname", "Notfall")
            End Sub
        notfall.Start()
        ' BeginInvoke queues the press so it runs inside verloren's wait. It is a left press near
        ' PictureBox3's right edge, and it must close the form, as the polling below checks.
        f.BeginInvoke(Sub() Rufe(f.PictureBox3, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, f.PictureBox3.Width - 1, 5, 0)))
        f.verloren()
        notfall.Stop()
        Assert.False(haengt)
        ' The form may close after verloren returns, so the loop polls for up to 40 × 50 ms.
        For i As Integer = 1 To 40
            If f.IsDisposed Then Exit For
            Warte(50)
        Next
        Assert.True(f.IsDisposed)
        ' The points list still holds 0 at rank 1, so ending this way recorded no score there.
        Assert.Equal("0", Liste("punkte")(0).Attributes("Punkte_Zeit").Value)
        ' Starte(False) keeps settings.xml, so the new form loads what closing wrote. Ri2 must
        ' follow R2 when loading as well.
        Dim g As Form1 = Starte(False)
        Try
            Assert.True(g.RadioButton3.Checked)
            Assert.Equal({"5000", "10"}, {g.ComboBox1.SelectedItem, g.ComboBox2.SelectedItem})
            Assert.Equal({3D, 2D}, {g.NumericUpDown1.Value, g.NumericUpDown2.Value})
            Assert.True(g.CheckBox1.Checked AndAlso g.CheckBox2.Checked AndAlso g.R2.Checked AndAlso g.Ri2.Checked)
        Finally
            g.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub UnknownModeInSettingsLeavesNoModeChecked()
        ' settings.xml names a modus that matches no mode button, so none may be checked, while R3
        ' still ends up checked.
        File.Delete(Path.Combine(Ordner, "highscore.xml"))
        File.WriteAllText(Path.Combine(Ordner, "settings.xml"),
            "<stapler_settings modus=""x"" punkte=""2000"" zeit=""1"" level=""1"" levelakt=""False"" hoehe=""1"" hoeheakt=""False"" Musik=""0"" />")
        Dim f As Form1 = Starte(False)
        Try
            Assert.False(f.RadioButton1.Checked OrElse f.RadioButton2.Checked OrElse f.RadioButton3.Checked OrElse f.RadioButton4.Checked)
            Assert.True(f.R3.Checked)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
