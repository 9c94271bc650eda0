Imports System.IO

Public Class HighscoreTest
    ''' <summary>Starts with the endless list holding 1000, 900 ... 100 points.</summary>
    Private Function MitListe() As Form1
        ' The first start writes a fresh highscore.xml. Its endless list is then rewritten and
        ' saved, and Starte(False) loads it without deleting it.
        Starte().Dispose()
        Dim raenge As Xml.XmlNodeList = Liste("unendlich")
        Dim i As Integer = 10
        For Each rang As Xml.XmlNode In raenge
            ' An Integer is assigned to a String Value, so VB converts it: i = 10 gives "1000" and
            ' i = 1 gives "100".
            rang.Attributes("Punkte").Value = i * 100
            i -= 1
        Next
        ' Saving through the owner document writes the whole file, all four lists included.
        raenge(0).OwnerDocument.Save(Path.Combine(Ordner, "highscore.xml"))
        Return Starte(False)
    End Function

    <Fact>
    Public Sub ScoreAmongTheBestAsksNameAndIsSavedAndSelected()
        Dim f As Form1 = Starte()
        Try
            f.Label7.Text = "500"
            f.Label8.Text = "00:03:00"
            Dim leerOffen As Boolean
            ' This handler is added before the one from Antworte, so its queued action runs first.
            ' Enter on an empty name must leave Panel5 open, and only then is Anna entered.
            AddHandler f.Panel5.VisibleChanged,
                Sub()
                    If f.Panel5.Visible Then
                        f.BeginInvoke(Sub()
                                          f.TextBox2.Text = ""
                                          Rufe(f.TextBox2, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                                          leerOffen = f.Panel5.Visible
                                      End Sub)
                    End If
                End Sub
            Antworte(f, "Anna")
            ' eintragen returns only after the name has been taken, since the file is read
            ' straight after it.
            Rufe(f, "eintragen")
            ' On a fresh list 500 takes rank 1, and the grid shows it in row 0, selected.
            Dim rang As Xml.XmlNode = Liste("unendlich")(0)
            Assert.Equal({"Anna", "500", "00:03:00"}, {rang.Attributes("Name").Value, rang.Attributes("Punkte").Value, rang.Attributes("Zeit").Value})
            Assert.Equal("Anna", f.DataGridView1.Rows(0).Cells(0).Value)
            Assert.True(f.DataGridView1.Rows(0).Selected)
            Assert.True(leerOffen)
            Assert.False(f.Panel5.Visible)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub NewScoreTakesItsRankAndTheLastDropsOut()
        ' 550 falls between 600 and 500, so it becomes rank 6 (index 5). The ranks below move down
        ' one, and the old 100 falls out of the ten.
        Dim f As Form1 = MitListe()
        Try
            f.Label7.Text = "550"
            Antworte(f, "Mia")
            Rufe(f, "eintragen")
            Dim punkte = Liste("unendlich").Cast(Of Xml.XmlNode).Select(Function(r) r.Attributes("Punkte").Value)
            Assert.Equal({"1000", "900", "800", "700", "600", "550", "500", "400", "300", "200"}, punkte)
            Assert.True(f.DataGridView1.Rows(5).Selected)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ScoreBelowTheTenBestAsksNothing()
        ' 50 is below the lowest rank of 100, so Panel5 never opens and the last rank keeps 100.
        Dim f As Form1 = MitListe()
        Try
            Dim gefragt As Boolean = False
            AddHandler f.Panel5.VisibleChanged, Sub() gefragt = gefragt OrElse f.Panel5.Visible
            Antworte(f, "Max")
            f.Label7.Text = "50"
            Rufe(f, "eintragen")
            Assert.False(gefragt)
            Assert.Equal("100", Liste("unendlich")(9).Attributes("Punkte").Value)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub RatePerMinuteIsRoundedToTwoPlaces()
        Dim f As Form1 = Starte()
        Try
            ' In points mode the rate is points per minute. 100 over 3 minutes is 33.333…, stored
            ' rounded to 33.33 with a point as the decimal separator.
            f.RadioButton3.Checked = True
            f.Label7.Text = "100"
            f.Label8.Text = "00:03:00"
            Antworte(f, "Ole")
            Rufe(f, "eintragen")
            Assert.Equal("33.33", Liste("punkte")(0).Attributes("Punkte_Zeit").Value)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub HighscoreViewSwitchesListsAndReturnsToMenu()
        Dim f As Form1 = Starte()
        Try
            ' Button6 shows the highscore panel in place of the menu panel.
            f.Button6.PerformClick()
            Assert.True(f.Panel6.Visible)
            Assert.False(f.Panel2.Visible)
            ' Clicking Label14 switches the grid to the list headed Höhe/Zeit, whose fresh third
            ' column reads 0. Label14 gets image 1, and the other tabs keep 0.
            Rufe(f.Label14, "OnClick", EventArgs.Empty)
            Assert.Equal("Höhe/Zeit", f.DataGridView1.Columns(1).HeaderText)
            Assert.Equal("0", f.DataGridView1.Rows(0).Cells(2).Value)
            Assert.Equal({0, 1, 0, 0}, {f.Label13.ImageIndex, f.Label14.ImageIndex, f.Label15.ImageIndex, f.Label16.ImageIndex})
            ' Label16's list is headed Punkte/Zeit, and its fresh time column reads 99:99:99.
            Rufe(f.Label16, "OnClick", EventArgs.Empty)
            Assert.Equal("Punkte/Zeit", f.DataGridView1.Columns(1).HeaderText)
            Assert.Equal("99:99:99", f.DataGridView1.Rows(0).Cells(2).Value)
            ' Hovering gives an unselected tab image 2 while the selected tab keeps 1. Leaving
            ' puts the unselected tab back to 0.
            Rufe(f.Label14, "OnMouseEnter", EventArgs.Empty)
            Rufe(f.Label16, "OnMouseEnter", EventArgs.Empty)
            Assert.Equal({2, 1}, {f.Label14.ImageIndex, f.Label16.ImageIndex})
            Rufe(f.Label14, "OnMouseLeave", EventArgs.Empty)
            Assert.Equal(0, f.Label14.ImageIndex)
            ' PictureBox4 returns from the highscore panel to the menu.
            Rufe(f.PictureBox4, "OnClick", EventArgs.Empty)
            Assert.True(f.Panel2.Visible)
            Assert.False(f.Panel6.Visible)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
