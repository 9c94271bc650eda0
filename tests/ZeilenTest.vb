''' <summary>
''' Checks that zeilen clears all full rows at once, whether they hold 2s or 4s, and moves the rows
''' above down while the piece's cells stay put. Rows 15 and 17 are full, so (0,16) falls to row 17
''' and (9,14) to row 16, keeping its 4. Two rows pay 120. zeilen returns False when it cleared rows
''' and True when none were full.
''' </summary>
Public Class ZeilenTest
    <Fact>
    Public Sub SeveralFullRowsClearAtOnceShiftRowsAboveAndLeaveThePiece()
        Dim f As Form1 = Starte()
        Try
            Dim stein As Point() = {New Point(7, 10), New Point(8, 10), New Point(7, 11), New Point(8, 11)}
            Setze(f, "formkos", stein)
            Rufe(f, "uber")
            Dim m As Integer(,) = Brett(f)
            For x As Integer = 0 To 9
                m(x, 15) = If(x Mod 2 = 0, 2, 4)
                m(x, 17) = 2
            Next
            m(0, 16) = 2
            m(9, 14) = 4
            f.Label7.Text = "0"
            Assert.False(f.zeilen())
            Dim belegt As New List(Of Point)
            For x As Integer = 0 To 9
                For y As Integer = 0 To 17
                    If m(x, y) <> 0 Then belegt.Add(New Point(x, y))
                Next
            Next
            Assert.Equal(stein.Concat({New Point(0, 17), New Point(9, 16)}).OrderBy(Function(p) p.X * 100 + p.Y), belegt)
            Assert.Equal(4, m(9, 16))
            Assert.Equal("120", f.Label7.Text)
            Assert.True(f.zeilen())
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
