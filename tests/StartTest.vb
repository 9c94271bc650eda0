Imports System.IO

Public Class StartTest
    <Fact>
    Public Sub StartWritesMissingHighscoreWithFourListsOfTen()
        ' Starte deletes highscore.xml first, so the form must write a new one with ten ranks in
        ' each of the four lists and fill ten rows in the grid.
        Dim f As Form1 = Starte()
        Try
            Dim xml As New Xml.XmlDocument()
            xml.Load(Path.Combine(Ordner, "highscore.xml"))
            For Each liste As String In {"unendlich", "hoehe", "punkte", "zeit"}
                Assert.Equal(10, xml.SelectNodes("/stapler_highscore/" & liste & "/*").Count)
            Next
            Assert.True(f.Visible)
            Assert.Equal(10, f.DataGridView1.Rows.Count)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
