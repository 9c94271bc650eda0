''' <summary>
''' Checks the falling piece against the board in the form's private matrix field. It covers
''' collision with the floor and with cells holding 2 or 4, sideways moves stopped by walls and
''' cells, and turning about the piece's second block. Each case plants a piece through Mit, presses
''' a key, then reads formkos back through Stein, so a refused move shows up as an unchanged array.
''' </summary>
Public Class BrettTest
    ''' <summary>
    ''' Sets spiel to True, replaces the piece's points with the given ones and calls uber. The form
    ''' is returned, but no caller here uses it.
    ''' </summary>
    Private Function Mit(ByVal f As Form1, ByVal ParamArray stein() As Point) As Form1
        Setze(f, "spiel", True)
        Setze(f, "formkos", stein)
        Rufe(f, "uber")
        Return f
    End Function

    <Fact>
    Public Sub PieceStopsOnFloorAndOnSettledOrPrefilledBlocks()
        Dim f As Form1 = Starte()
        Try
            Mit(f, New Point(2, 16), New Point(3, 16), New Point(4, 16), New Point(5, 16))
            ' pruffer is True while the piece can still fall. Row 16 sits above row 17, the lowest
            ' row of the 18, so a piece there can drop once more, and a piece on row 17 cannot.
            Assert.True(f.pruffer())
            Mit(f, New Point(2, 17), New Point(3, 17), New Point(4, 17), New Point(5, 17))
            Assert.False(f.pruffer())
            Mit(f, New Point(2, 5), New Point(3, 5), New Point(4, 5), New Point(5, 5))
            ' A cell below block (5,5) holding either 2 or 4 stops the fall.
            Brett(f)(5, 6) = 2
            Assert.False(f.pruffer())
            Brett(f)(5, 6) = 4
            Assert.False(f.pruffer())
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub MovesStopAtWallsAndBlocks()
        Dim f As Form1 = Starte()
        Try
            Dim links As Point() = {New Point(0, 5), New Point(1, 5), New Point(2, 5), New Point(3, 5)}
            Mit(f, links)
            ' Block 0 already sits in column 0, so Left must leave every point unchanged.
            Taste(f, Keys.Left)
            Assert.Equal(links, Stein(f))
            Taste(f, Keys.Right)
            Assert.Equal(1, Stein(f)(0).X)
            ' After one step right the piece covers columns 1 to 4. A 4 at (5,5) blocks the next
            ' step right, then a 2 at (0,5) blocks the step back left.
            Brett(f)(5, 5) = 4
            Taste(f, Keys.Right)
            Assert.Equal(1, Stein(f)(0).X)
            Brett(f)(0, 5) = 2
            Taste(f, Keys.Left)
            Assert.Equal(1, Stein(f)(0).X)
            ' Column 9 is the last of the ten columns.
            Dim rechts As Point() = {New Point(6, 9), New Point(7, 9), New Point(8, 9), New Point(9, 9)}
            Mit(f, rechts)
            Taste(f, Keys.Right)
            Assert.Equal(rechts, Stein(f))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub RotationTurnsAboutBlockOneUnlessItLeavesTheBoardOrHitsABlock()
        Dim f As Form1 = Starte()
        Try
            Setze(f, "formt", 2)
            Mit(f, New Point(3, 5), New Point(4, 5), New Point(5, 5), New Point(4, 6))
            ' Up turns the piece about block 1 at (4,5): (3,5) goes to (4,4), (5,5) to (4,6), and
            ' (4,6) to (3,5).
            Taste(f, Keys.Up)
            Assert.Equal({New Point(4, 4), New Point(4, 5), New Point(4, 6), New Point(3, 5)}, Stein(f))
            ' A second turn would carry (4,4) onto (5,5), which is now filled, so the piece stays
            ' where it is.
            Brett(f)(5, 5) = 2
            Taste(f, Keys.Up)
            Assert.Equal(New Point(4, 4), Stein(f)(0))
            ' Turning this bar about (3,0) would move (2,0) to (3,-1), above the board, so the
            ' turn is refused.
            Dim oben As Point() = {New Point(2, 0), New Point(3, 0), New Point(4, 0), New Point(5, 0)}
            Mit(f, oben)
            Taste(f, Keys.Up)
            Assert.Equal(oben, Stein(f))
            ' With formt 0, Up leaves the square's points unchanged, in the same order.
            Setze(f, "formt", 0)
            Dim quadrat As Point() = {New Point(4, 8), New Point(3, 8), New Point(4, 9), New Point(3, 9)}
            Mit(f, quadrat)
            Taste(f, Keys.Up)
            Assert.Equal(quadrat, Stein(f))
        Finally
            f.Dispose()
        End Try
    End Sub
End Class
