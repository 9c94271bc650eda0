''' <summary>
''' Checks that a left press on the form makes the window follow the cursor, keeping the press point
''' (30,40) under it: (200,150) minus (30,40) gives (170,110). After release the window stays put.
''' </summary>
Public Class FensterTest
    <Fact>
    Public Sub PressOnFormDragsWindowUntilRelease()
        Dim f As Form1 = Starte()
        Try
            Cursor.Position = New Point(f.Left + 30, f.Top + 40)
            Rufe(f, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 30, 40, 0))
            Cursor.Position = New Point(200, 150)
            Warte(200)
            Assert.Equal(New Point(170, 110), f.Location)

            Rufe(f, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 30, 40, 0))
            Cursor.Position = New Point(300, 250)
            Warte(200)
            Assert.Equal(New Point(170, 110), f.Location)
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
