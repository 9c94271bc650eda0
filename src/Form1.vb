' Runs a falling-block game on a 10 by 18 grid of cell codes, with menus, four game modes, a
' highscore table and background music, all in one window. Button2_Click sets up the grid and
' starts Timer1, which either drops the piece one row per tick or freezes it and starts a worker
' thread that clears full rows. Meanwhile Timer2 redraws the grid from matrix and Timer3 runs the
' clock. Key presses move the piece by editing formkos and then rebuild its cells with aktual
' followed by uber. A game ends through gewinn, which punkter and Timer3_Tick call, or through
' verloren, which neu calls when a new piece cannot be placed, and both finish with eintragen,
' which ranks the result in highscore.xml. Settings are read from settings.xml on load and written
' back on close, once Timer7 has faded the window out.
Imports System.Threading
Imports Microsoft.DirectX.AudioVideoPlayback

''' <summary>
''' Game state lives in fields of the form. UI handlers read and write it, and so does a worker
''' thread while rows are being cleared.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' Playing field of 10 columns by 18 rows, indexed (x, y) with row 0 at the top. Cell codes: 0
    ''' empty, 1 the falling piece, 2 a landed block, 3 a block in a completed row waiting to be
    ''' removed, 4 a block from the starting height.
    ''' </summary>
    Dim matrix(9, 17) As Integer
    Dim akt As Boolean = False
    ''' <summary>
    ''' formt is the shape of the falling piece and vorformt the shape shown in the preview, both 0
    ''' to 6 as listed in the Select Case blocks of neu and prevs.
    ''' </summary>
    Dim formt, vorformt As Integer
    ''' <summary>
    ''' Grid cells of the four blocks of the falling piece. Index 1 serves as the rotation pivot
    ''' when the Up key calls dreh.
    ''' </summary>
    Dim formkos(3) As Point
    ''' <summary>
    ''' True while zeilen is clearing rows; Timer1_Tick and the key handler do nothing until it is
    ''' reset.
    ''' </summary>
    Dim stopper As Boolean = False
    Dim p As New Process
    ''' <summary>
    ''' Track number for player: 1 and 2 pick a file, 3 plays nothing. th takes it from the last
    ''' digit of a radio button name.
    ''' </summary>
    Dim aktsong As Short = 1
    ''' <summary>
    ''' Counts quarter turns from 0 to 3; neu resets it for every new piece.
    ''' </summary>
    Dim dreht As Integer
    ''' <summary>
    ''' Elapsed game time, raised by one second per Timer3 tick and reset when a game starts.
    ''' </summary>
    Dim zeit As New TimeSpan
    Dim pause As Boolean = False
    Dim sound As Boolean = True
    ''' <summary>
    ''' Set by Timer6_Tick to release the wait loop in benach.
    ''' </summary>
    Dim weiter As Boolean = False
    ''' <summary>
    ''' Stays False until the fade-out has finished; until then Form1_FormClosing cancels each
    ''' close.
    ''' </summary>
    Dim redy As Boolean = False
    ''' <summary>
    ''' Highscore document, loaded or built in Form1_Load, then changed and saved by eintragen.
    ''' </summary>
    Dim xi As New Xml.XmlDocument
    ''' <summary>
    ''' Name typed at the highscore prompt. While it is empty, eintragen keeps waiting.
    ''' </summary>
    Dim spname As String = ""
    ''' <summary>
    ''' Background music and sound effect. Each new sound stops and disposes the previous one first,
    ''' so at most one of each plays.
    ''' </summary>
    Dim back, eff As Audio
    ''' <summary>
    ''' True while a game runs; the key handler and the focus handler both depend on it.
    ''' </summary>
    Dim spiel As Boolean = False

    'Grundlegende Funktionen
    Public Function pruffer() As Boolean 'Überprüfung ob Form richtig liegt!

        ' Any cell in row 17, or any cell with a landed or starting block directly below, stops
        ' the fall; cells below holding code 1 or 3 are ignored. OrElse skips the Y + 1 lookup in
        ' row 17, which would otherwise index past the grid.
        For b As Integer = 0 To 3
            If formkos(b).Y = 17 OrElse (matrix(formkos(b).X, formkos(b).Y + 1) = 2 Or matrix(formkos(b).X, formkos(b).Y + 1) = 4) Then 'Checkt ob Anschlag oder Untergrund erreicht wurde!
                Return False

            End If

        Next
        Return True
    End Function
    ''' <summary>
    ''' Draws the shape vorformt into PictureBox2. Its shape table repeats the spawn positions in
    ''' neu, so the two lists must change together.
    ''' </summary>
    Public Sub prevs() 'Vorschau zeichnen!
        Dim form(3) As Point
        Select Case vorformt
            Case 0 'deltoid
                form(0).X = 4
                form(0).Y = 0
                form(1).X = 3
                form(1).Y = 0
                form(2).X = 4
                form(2).Y = 1
                form(3).X = 3
                form(3).Y = 1
            Case 1 'Stab
                form(0).X = 2
                form(0).Y = 0
                form(1).X = 3
                form(1).Y = 0
                form(2).X = 4
                form(2).Y = 0
                form(3).X = 5
                form(3).Y = 0
            Case 2 'T-Form
                form(0).X = 3
                form(0).Y = 0
                form(1).X = 4
                form(1).Y = 0
                form(2).X = 5
                form(2).Y = 0
                form(3).X = 4
                form(3).Y = 1
            Case 3 'leftick
                form(0).X = 3
                form(0).Y = 0
                form(1).X = 4
                form(1).Y = 0
                form(2).X = 5
                form(2).Y = 0
                form(3).X = 5
                form(3).Y = 1
            Case 4 'rechtik
                form(0).X = 3
                form(0).Y = 0
                form(1).X = 4
                form(1).Y = 0
                form(2).X = 5
                form(2).Y = 0
                form(3).X = 3
                form(3).Y = 1
            Case 5 'leftS
                form(0).X = 3
                form(0).Y = 1
                form(1).X = 4
                form(1).Y = 0
                form(2).X = 5
                form(2).Y = 0
                form(3).X = 4
                form(3).Y = 1
            Case 6 'rechtS
                form(0).X = 3
                form(0).Y = 0
                form(1).X = 4
                form(1).Y = 0
                form(2).X = 5
                form(2).Y = 1
                form(3).X = 4
                form(3).Y = 1
        End Select
        ' Cells are 20 pixels, and each shape gets its own offset so it sits centered in the 100
        ' by 100 image. The stick's columns 2 to 5 land at x 10 to 90, the square's columns 3 and
        ' 4 at x 30 to 70, and the other shapes' columns 3 to 5 at x 20 to 80.
        Dim bild As New Bitmap(100, 100) 'Über verzerrungen bei All
        Dim zeichner As Graphics = Graphics.FromImage(bild)
        For u As Integer = 0 To 3

            If vorformt = 1 Then 'Kleinere Version
                zeichner.DrawImage(My.Resources.Stein, 10 + (form(u).X - 2) * 20, 40 + (form(u).Y * 20), 20, 20)
            ElseIf vorformt = 0 Then
                zeichner.DrawImage(My.Resources.Stein, 30 + (form(u).X - 3) * 20, 30 + (form(u).Y * 20), 20, 20)

            Else
                zeichner.DrawImage(My.Resources.Stein, 20 + (form(u).X - 3) * 20, 30 + (form(u).Y * 20), 20, 20)
            End If
        Next
        zeichner.Dispose()
        ' The previous preview bitmap is disposed before it is replaced, so each redraw frees the
        ' last one.
        If PictureBox2.Image Is Nothing = False Then PictureBox2.Image.Dispose()
        PictureBox2.Image = bild
    End Sub
    ''' <summary>
    ''' Promotes the previewed shape to the falling piece, picks a new preview and places the piece
    ''' at the top. If any spawn cell already holds a landed block, it calls verloren and returns
    ''' False; otherwise it writes the piece as code 1 and returns True.
    ''' </summary>
    Public Function neu() As Boolean 'Neues Hütchen!
        dreht = 0
        formt = vorformt
        ' Rnd() * 6 is rounded when stored in the Integer, giving 0 to 6, with the end values 0
        ' and 6 coming up about half as often as the others. The loop draws again until the
        ' preview differs from the shape now falling, so two pieces in a row never share a shape.
        Do While vorformt = formt
            vorformt = Rnd() * 6
        Loop

        prevs() 'Vorschau zeichnen!

        Select Case formt
            Case 0 'deltoid
                formkos(0).X = 4
                formkos(0).Y = 0
                formkos(1).X = 3
                formkos(1).Y = 0
                formkos(2).X = 4
                formkos(2).Y = 1
                formkos(3).X = 3
                formkos(3).Y = 1
            Case 1 'Stab
                formkos(0).X = 2
                formkos(0).Y = 0
                formkos(1).X = 3
                formkos(1).Y = 0
                formkos(2).X = 4
                formkos(2).Y = 0
                formkos(3).X = 5
                formkos(3).Y = 0
            Case 2 'T-Form
                formkos(0).X = 3
                formkos(0).Y = 0
                formkos(1).X = 4
                formkos(1).Y = 0
                formkos(2).X = 5
                formkos(2).Y = 0
                formkos(3).X = 4
                formkos(3).Y = 1
            Case 3 'leftick
                formkos(0).X = 3
                formkos(0).Y = 0
                formkos(1).X = 4
                formkos(1).Y = 0
                formkos(2).X = 5
                formkos(2).Y = 0
                formkos(3).X = 5
                formkos(3).Y = 1
            Case 4 'rechtik
                formkos(0).X = 3
                formkos(0).Y = 0
                formkos(1).X = 4
                formkos(1).Y = 0
                formkos(2).X = 5
                formkos(2).Y = 0
                formkos(3).X = 3
                formkos(3).Y = 1
            Case 5 'leftS
                formkos(0).X = 3
                formkos(0).Y = 1
                formkos(1).X = 4
                formkos(1).Y = 0
                formkos(2).X = 5
                formkos(2).Y = 0
                formkos(3).X = 4
                formkos(3).Y = 1
            Case 6 'rechtS
                formkos(0).X = 3
                formkos(0).Y = 0
                formkos(1).X = 4
                formkos(1).Y = 0
                formkos(2).X = 5
                formkos(2).Y = 1
                formkos(3).X = 4
                formkos(3).Y = 1
        End Select

        ' Only landed blocks (code 2) on the spawn cells end the game here.
        If matrix(formkos(0).X, formkos(0).Y) = 2 Or matrix(formkos(1).X, formkos(1).Y) = 2 Or matrix(formkos(2).X, formkos(2).Y) = 2 Or matrix(formkos(3).X, formkos(3).Y) = 2 Then 'Verloren!
            verloren()
            Return False
        Else
            For a As Integer = 0 To 3
                matrix(formkos(a).X, formkos(a).Y) = 1
            Next
            Return True
        End If
    End Function
    ''' <summary>
    ''' Writes the falling piece into matrix as code 1 at formkos. Callers run aktual first so the
    ''' old position is cleared.
    ''' </summary>
    Public Sub uber() 'Überschreibt Form in Matrix
        For a As Int16 = 3 To 0 Step -1
            matrix(formkos(a).X, formkos(a).Y) = 1
        Next
    End Sub
    ''' <summary>
    ''' Removes the falling piece from the grid by clearing every code 1 cell. Landed blocks, marked
    ''' rows and starting blocks stay in place.
    ''' </summary>
    Public Sub aktual() 'Aktuallisiert Bewegliche Teile in Matrix
        For u As Short = 0 To 9
            For b As Short = 0 To 17
                If matrix(u, b) = 1 Then
                    matrix(u, b) = 0
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Runs on the worker thread started by Timer1_Tick. It marks complete rows as code 3 so Timer2
    ''' draws them apart, waits 800 ms so they stay visible, and removes them. Then it awards points
    ''' through punkter, which moves itself to the UI thread. It returns True when no row was
    ''' complete; the thread ignores the result.
    ''' </summary>
    Public Function zeilen() As Boolean 'Überprüfung der Vollständigkeit von Zeilen
        Dim keinevoll As Boolean = True

        ' While this is True, timer ticks and key presses are skipped. It is set back only at the
        ' end of the method.
        stopper = True
        Dim voll As New List(Of Short)
        For i As Integer = 0 To 17

            Dim count As Integer = 0
            For u As Integer = 0 To 9
                ' A row is full only when all ten cells hold landed (2) or starting (4) blocks.
                ' The falling piece's code 1 never completes a row.
                If matrix(u, i) = 2 Or matrix(u, i) = 4 Then

                    count += 1
                End If
            Next
            ' Full rows are recorded top to bottom, because i counts upward.
            If count = 10 Then
                keinevoll = False
                voll.Add(i)
                For p As Integer = 0 To 9 'Zum spielerischen Markieren der Steine!
                    matrix(p, i) = 3
                Next
            End If

        Next
        If voll.Count > 0 Then
            If sound Then
                If eff Is Nothing = False Then
                  eff.Stop()
                  eff.Dispose()
                End If
                eff = New Audio(My.Application.Info.DirectoryPath + "\sound\ELECTRI.wav")
                eff.Play()
            End If
            Thread.Sleep(800)
            ' Removing a row shifts only the rows above it, so each later, lower full row keeps
            ' its index. Example: with rows 15 and 17 full, removing 15 moves rows 0 to 14 down by
            ' one, and row 17 is still the other full row.
            For u As Short = 0 To voll.Count - 1
                zeilenlösch(voll.Item(u))
            Next
            Thread.Sleep(50)

            ' 60 points per row: two rows give 120, before any level scaling in punkter.
            punkter(voll.Count * 60)
        End If
        stopper = False
        Return keinevoll
    End Function
    ''' <summary>
    ''' Shows the text and waits, pumping events, until Timer6 ticks after 1000 ms and sets weiter,
    ''' or until the form starts closing (an is False). The caller resumes only then.
    ''' </summary>
    Private Sub benach(ByVal text As String) 'Benachrichtigungslabel
        Label17.Text = text
        Label17.Visible = True
        Label17.BringToFront()
        Timer6.Start()
        While weiter = False And an
            Windows.Forms.Application.DoEvents()
        End While
        ' Reset here so the next benach call waits again.
        weiter = False
    End Sub
    ''' <summary>
    ''' Removes row wo by copying each row above it one step down, from wo up to row 1. Row 0 is
    ''' read but not overwritten.
    ''' </summary>
    Public Sub zeilenlösch(ByVal wo As Integer)
        For x As Short = 0 To 9
            For y As Short = wo To 1 Step -1
                ' Cells where the falling piece sits, or that lie right below one of its cells,
                ' are left alone. The piece's code 1 is thus neither overwritten nor copied down.
                If prudrub(x, y) = False Then
                    matrix(x, y) = matrix(x, y - 1)
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' True when a piece cell is in column x at row y or row y - 1.
    ''' </summary>
    Function prudrub(ByVal x As Short, ByVal y As Short) As Boolean
        For i As Short = 0 To 3
            If formkos(i).X = x And (formkos(i).Y = y Or formkos(i).Y = y - 1) Then
                Return True
            End If
        Next
        Return False
    End Function
    'Verschiedene Timer
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Also called directly by the Down and Space keys. No step is taken while zeilen is
        ' clearing rows.
        If stopper = True Then
            Exit Sub
        End If
        If pruffer() Then 'Nur wenn Spielbar dann kann weitergemacht werden!
            For u As Integer = 0 To 3 'Hütchen senken!
                formkos(u).Y += 1
            Next

            Call aktual() 'Beweglich Bauteile um einen Tick nach unten verschieben!
            Call uber()
        Else 'Neue Form
            ' The piece can fall no further, so its cells become landed blocks (2) before row
            ' checking starts, and zeilen counts them.
            For u As Integer = 0 To 3
                matrix(formkos(u).X, formkos(u).Y) = 2
            Next
            ' Row clearing runs on its own thread so the 800 ms pause inside zeilen does not hold
            ' up the UI. neu below runs at once on this thread and places the next piece in the
            ' meantime.
            Dim tleer As New Threading.Thread(AddressOf zeilen)

            tleer.Start()
            ' Landing bonus: Rnd() * 10 rounded, then doubled, gives an even number from 0 to 20.
            punkter(CInt(Rnd() * 10) * 2)
            Call neu()

        End If
    End Sub
    ''' <summary>
    ''' Ends a lost game. It stops dropping, drawing and the clock, shows the message and waits in
    ''' benach, offers a highscore entry, then resets the score, time and level labels and shows
    ''' Panel6.
    ''' </summary>
    Public Sub verloren()
        spiel = False
        akt = False
        Timer1.Stop()
        Timer2.Stop()
        Timer3.Stop()
        benach("alles voll...")
        eintragen()

        ' The labels are reset only after eintragen, which reads Label7 and Label8 to rank the
        ' game.
        Label7.Text = 0
        Label8.Text = "00:00:00"
        Label9.Text = 1

        Panel1.Visible = False
        Panel6.Visible = True

    End Sub
    ''' <summary>
    ''' Formats a TimeSpan as hh:mm:ss, padding each part to two digits: 1 hour 5 minutes 9 seconds
    ''' gives 01:05:09. Only the Hours component is used, so whole days drop out.
    ''' </summary>
    Function datkonv(ByVal was As System.TimeSpan) As String
        Dim stu As String = was.Hours
        Dim min As String = was.Minutes
        Dim sek As String = was.Seconds

        If stu.Length = 1 Then
            stu = "0" + stu
        End If
        If min.Length = 1 Then
            min = "0" + min
        End If
        If sek.Length = 1 Then
            sek = "0" + sek
        End If

        If stu.Length = 0 Then
            stu = "00"
        End If
        If min.Length = 0 Then
            min = "00"
        End If
        If sek.Length = 0 Then
            sek = "00"
        End If

        Return stu + ":" + min + ":" + sek
    End Function
    ''' <summary>
    ''' Ends a won game: plays the bell, adds the bonus, clears the grid, stops the timers, shows
    ''' the message for the mode, ranks the result and returns to Panel6.
    ''' </summary>
    Sub gewinn()
        If eff Is Nothing = False Then 
           eff.Stop()
           eff.Dispose()
        End If

        eff = New Audio(My.Application.Info.DirectoryPath + "\sound\01_glok.wav")
        eff.Play()

        ' Points mode gets no 1000 bonus, since punkter there would find the target still reached
        ' and call gewinn again. In the other modes ender = True keeps the height check in punkter
        ' from calling back.
        If RadioButton3.Checked = True Then

        Else
            Call punkter(1000, True)
        End If
        matrix = New Integer(9, 17) {}

        akt = False
        Timer1.Stop()
        Timer2.Stop()
        Timer3.Stop()

        spiel = False
        If RadioButton2.Checked Then 'Modi
            benach("Frei geräumt!")
        ElseIf RadioButton3.Checked Then
            benach("Punktzahl erreicht!")
        ElseIf RadioButton4.Checked Then
            benach("Zeit ist um!")
        End If
        eintragen()

        Label7.Text = 0
        Label8.Text = "00:00:00"
        Label9.Text = 1
        Panel1.Visible = False
        Panel6.Visible = True

    End Sub
    ''' <summary>
    ''' Signature used by Invoke when punkter is called from the worker thread. It carries only
    ''' wieviel, so such calls always run with ender = False.
    ''' </summary>
    Public Delegate Sub punz(ByVal wieviel As Short)
    ''' <summary>
    ''' Adds points to Label7 and applies the rules that depend on the score: level rise, the
    ''' height-mode win and the points-mode win. The score exists only as the label text, read back
    ''' with Val each time.
    ''' </summary>
    Public Sub punkter(ByVal wieviel As Short, Optional ByVal ender As Boolean = False)
        If CheckBox1.Checked And Not Label7.InvokeRequired Then
            ' With rising speed on, points scale by level / 10 + 1. At level 5, 120 points become
            ' 180. A call from the worker thread is scaled once, after Invoke brings it here.
            wieviel = wieviel * ((Label9.Text / 10) + 1)
        End If
        ' zeilen calls this from its worker thread. Invoke runs this same method again on the UI
        ' thread and blocks the worker until it returns.
        If Label7.InvokeRequired Then
            Dim aufruf As New punz(AddressOf punkter)
            Me.Invoke(aufruf, wieviel)

        Else
            Label7.Text = Val(Label7.Text) + wieviel
            If CheckBox1.Checked Then
                If Not Label9.Text = "9" Then
                    ' Level n is passed at n * 800 * (n / 2 + 1) points: level 1 at 1200, level 2
                    ' at 3200, level 5 at 14000. Each rise takes 70 ms off the drop interval, at
                    ' most one level is gained per call, and level 9 is the top.
                    If Val(Label7.Text) >= Val(Label9.Text) * 800 * ((Label9.Text / 2) + 1) Then 'Aktuelllen Level bestimmen
                        Label9.Text = Val(Label9.Text) + 1
                        Timer1.Interval -= 70

                    End If
                End If
            End If

            ' Height mode is won once hoch finds no starting block left; points mode is won once
            ' the score reaches the target picked in ComboBox1.
            If RadioButton2.Checked = True Then
                If Me.hoch = True And ender = False Then
                    Call gewinn()

                End If
            ElseIf RadioButton3.Checked = True Then
                If Val(Label7.Text) >= Val(ComboBox1.SelectedItem) Then
                    Call gewinn()

                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Returns True when no cell holds a starting block (code 4). On an empty grid it is True as
    ''' well.
    ''' </summary>
    Public Function hoch() As Boolean
        For i As Short = 0 To 9
            For t As Short = 0 To 17
                If matrix(i, t) = 4 Then
                    Return False
                End If
            Next
        Next
        Return True
    End Function

    ''' <summary>
    ''' On each tick it redraws the whole grid into a new 500 by 900 bitmap at 50 pixels per cell.
    ''' The falling piece and landed blocks share one image, while starting blocks and marked rows
    ''' each have their own. The old image is disposed once the new one is ready.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Dim bild As New Bitmap(500, 900)
        Dim zeichner As Graphics = Graphics.FromImage(bild)
        For i As Integer = 0 To 9
            For t As Integer = 0 To 17

                If matrix(i, t) = 1 Or matrix(i, t) = 2 Then

                    zeichner.DrawImage(My.Resources.Stein, i * 50, t * 50, 50, 50)

                End If
                If matrix(i, t) = 4 Then
                    zeichner.DrawImage(My.Resources.GStein, i * 50, t * 50, 50, 50)
                End If
                If matrix(i, t) = 3 Then
                    zeichner.DrawImage(My.Resources.FStein, i * 50, t * 50, 50, 50)
                End If
            Next
        Next
        zeichner.Dispose()
        If PictureBox1.Image Is Nothing = False Then PictureBox1.Image.Dispose()
        PictureBox1.Image = bild
    End Sub

    'Load und Close Event!

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing runs twice. The first pass sets an to False, cancels and starts the fade-out.
        ' Timer7 sets redy at full transparency and closes again, and only that second pass
        ' releases the audio and writes settings.xml. Clearing an also ends the wait loops in
        ' benach and eintragen.
        an = False
        If Not redy Then
           e.Cancel = True
           Timer7.Start()
        Else
           If back Is Nothing = False Then back.Dispose()
           If eff Is Nothing = False Then eff.Dispose()
           ' Each control's state goes into one attribute of a single stapler_settings element.
           ' Form1_Load reads the same attribute names back, so both lists must match.
           Dim [set] As New Xml.XmlDocument
           Dim sett As Xml.XmlElement = [set].CreateElement("stapler_settings")
           sett.Attributes.Append([set].CreateAttribute("modus"))
           If Me.RadioButton1.Checked Then
              sett.Attributes("modus").Value = "unendlich"
           ElseIf RadioButton2.Checked Then
              sett.Attributes("modus").Value = "hoehe"
           ElseIf RadioButton3.Checked Then
              sett.Attributes("modus").Value = "punkte"
           ElseIf RadioButton4.Checked Then
              sett.Attributes("modus").Value = "zeit"
           End If

           sett.Attributes.Append([set].CreateAttribute("punkte")) 'ComboBox1
           sett.Attributes("punkte").Value = ComboBox1.SelectedItem

           sett.Attributes.Append([set].CreateAttribute("zeit")) 'ComboBox2
           sett.Attributes("zeit").Value = ComboBox2.SelectedItem

           sett.Attributes.Append([set].CreateAttribute("level")) 'NumericUpDown1
           sett.Attributes("level").Value = NumericUpDown1.Value

           sett.Attributes.Append([set].CreateAttribute("levelakt")) 'CheckBox1
           sett.Attributes("levelakt").Value = CheckBox1.Checked

           sett.Attributes.Append([set].CreateAttribute("hoehe")) 'NumericUpDown2
           sett.Attributes("hoehe").Value = NumericUpDown2.Value

           sett.Attributes.Append([set].CreateAttribute("hoeheakt")) 'CheckBox2
           sett.Attributes("hoeheakt").Value = CheckBox2.Checked

           sett.Attributes.Append([set].CreateAttribute("Musik"))
           ' The music choice is stored as its track number, and R3, which plays nothing, is
           ' stored as 0.
           If R1.Checked Then
              sett.Attributes("Musik").Value = 1
           ElseIf R2.Checked Then
              sett.Attributes("Musik").Value = 2
           ElseIf R3.Checked Then
              sett.Attributes("Musik").Value = 0
           End If

           [set].AppendChild(sett)
           [set].Save(My.Application.Info.DirectoryPath + "\settings.xml")
        End If
    End Sub

    ''' <summary>
    ''' The window starts fully transparent and fades in through Timer7 while an is True.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Opacity = 0
        an = True
        Timer7.Start()

        'Highscore erstellen!
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\highscore.xml") = False Then
            ' With no highscore file, a new one is built with four lists, one per mode, each
            ' holding ten placeholder Rang entries. eintragen depends on exactly ten entries per
            ' list and on the attribute order set here, because highfuell shows attributes by
            ' position.
            Dim rootx As Xml.XmlElement = xi.CreateElement("stapler_highscore")
            xi.AppendChild(rootx)
            rootx = xi.CreateElement("unendlich")
            Dim rang As Xml.XmlNode
            For i As Int16 = 0 To 9
                rang = xi.CreateNode(Xml.XmlNodeType.Element, "Rang", "Rang")

                rang.Attributes.Append(xi.CreateAttribute("Name"))
                rang.Attributes.Append(xi.CreateAttribute("Punkte"))
                rang.Attributes.Append(xi.CreateAttribute("Zeit"))
                rang.Attributes.Append(xi.CreateAttribute("Datum"))

                ' Placeholders rank at the bottom: 0 points matches every [@Punkte<=score] query
                ' in eintragen.
                rang.Attributes("Punkte").Value = "0"
                rang.Attributes("Zeit").Value = "99:99:99"
                rang.Attributes("Datum").Value = "00.00.0000"

                rootx.AppendChild(rang)
            Next
            xi.DocumentElement.AppendChild(rootx)

            rootx = xi.CreateElement("hoehe")
            For i As Int16 = 0 To 9
                rang = xi.CreateNode(Xml.XmlNodeType.Element, "Rang", "Rang")

                rang.Attributes.Append(xi.CreateAttribute("Name"))
                ' Height-list attributes come in column order: Name, Hoehe_Zeit, Hoehe, Datum,
                ' matching the headers set in Label14_Click.
                rang.Attributes.Append(xi.CreateAttribute("Hoehe_Zeit"))
                rang.Attributes.Append(xi.CreateAttribute("Hoehe"))
                rang.Attributes.Append(xi.CreateAttribute("Datum"))

                rang.Attributes("Hoehe_Zeit").Value = "0"
                rang.Attributes("Hoehe").Value = "0"
                rang.Attributes("Datum").Value = "00.00.0000"

                rootx.AppendChild(rang)
            Next
            xi.DocumentElement.AppendChild(rootx)

            rootx = xi.CreateElement("punkte")
            For i As Int16 = 0 To 9
                rang = xi.CreateNode(Xml.XmlNodeType.Element, "Rang", "Rang")

                rang.Attributes.Append(xi.CreateAttribute("Name"))
                rang.Attributes.Append(xi.CreateAttribute("Punkte_Zeit"))
                rang.Attributes.Append(xi.CreateAttribute("Zeit"))
                rang.Attributes.Append(xi.CreateAttribute("Datum"))

                rang.Attributes("Punkte_Zeit").Value = "0"
                rang.Attributes("Zeit").Value = "99:99:99"
                rang.Attributes("Datum").Value = "00.00.0000"

                rootx.AppendChild(rang)
            Next
            xi.DocumentElement.AppendChild(rootx)

            rootx = xi.CreateElement("zeit")
            For i As Int16 = 0 To 9
                rang = xi.CreateNode(Xml.XmlNodeType.Element, "Rang", "Rang")

                rang.Attributes.Append(xi.CreateAttribute("Name"))
                rang.Attributes.Append(xi.CreateAttribute("Punkte_Zeit"))
                rang.Attributes.Append(xi.CreateAttribute("Zeit"))
                rang.Attributes.Append(xi.CreateAttribute("Datum"))

                rang.Attributes("Punkte_Zeit").Value = "0"
                rang.Attributes("Zeit").Value = "99:99:99"
                rang.Attributes("Datum").Value = "00.00.0000"

                rootx.AppendChild(rang)
            Next
            xi.DocumentElement.AppendChild(rootx)
            xi.Save(My.Application.Info.DirectoryPath + "\highscore.xml")
        Else
            ' With XmlResolver set to Nothing, Load does not resolve external entities or DTDs.
            xi.XmlResolver = Nothing
            xi.Load(My.Application.Info.DirectoryPath + "\highscore.xml")
        End If
        Call highfuell("unendlich")

        ' th keeps the two radio groups, R1 to R3 and Ri1 to Ri3, in step and starts the chosen
        ' track.
        AddHandler R1.CheckedChanged, AddressOf th
        AddHandler R2.CheckedChanged, AddressOf th
        AddHandler R3.CheckedChanged, AddressOf th

        AddHandler Ri1.CheckedChanged, AddressOf th
        AddHandler Ri2.CheckedChanged, AddressOf th
        AddHandler Ri3.CheckedChanged, AddressOf th

        ' Both lists start on their first target; settings.xml may replace them below.
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0


        Label10.Parent = PictureBox1 'Für Durchsichtigkeit

        'Random initieren
        For i As Integer = 0 To Now.Millisecond
            ' Instead of Randomize, Rnd is called between 1 and 1000 times, depending on the
            ' current millisecond, to move the start of its sequence.
            Rnd()
        Next

        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\settings.xml") Then
            Dim doc As New Xml.XmlDocument
            doc.XmlResolver = Nothing
            doc.Load(My.Application.Info.DirectoryPath + "\settings.xml")
            ' All four mode buttons are cleared first, so none stays checked if modus holds an
            ' unknown value. The numeric and Boolean attributes are turned back into values by
            ' implicit string conversion.
            Dim cnode As Xml.XmlNode = doc.SelectSingleNode("/stapler_settings")
            RadioButton1.Checked = False
            RadioButton2.Checked = False
            RadioButton3.Checked = False
            RadioButton4.Checked = False
            Select Case cnode.Attributes("modus").Value
                Case "unendlich" : RadioButton1.Checked = True
                Case "hoehe" : RadioButton2.Checked = True
                Case "punkte" : RadioButton3.Checked = True
                Case "zeit" : RadioButton4.Checked = True
            End Select
            ComboBox1.SelectedItem = cnode.Attributes("punkte").Value
            ComboBox2.SelectedItem = cnode.Attributes("zeit").Value
            NumericUpDown1.Value = cnode.Attributes("level").Value
            CheckBox1.Checked = cnode.Attributes("levelakt").Value
            NumericUpDown2.Value = cnode.Attributes("hoehe").Value
            CheckBox2.Checked = cnode.Attributes("hoeheakt").Value
            R1.Checked = False
            R2.Checked = False
            R3.Checked = False
            ' Checking an R button here already fires th, which syncs the Ri group and starts that
            ' track.
            Select Case cnode.Attributes("Musik").Value
                Case "1" : R1.Checked = True
                Case "2" : R2.Checked = True
                Case "0" : R3.Checked = True
            End Select

        End If

        TextBox1.Focus()
        ' Starts the background track for the current aktsong.
        Call player()
    End Sub
    'Highscore
    Private Sub highfuell(ByVal was As String)
        ' Fills DataGridView1 with the entries of one list, taking the first four attributes by
        ' position as the four columns. The Label13 to Label16 click handlers set the header
        ' texts.
        Dim raenge As Xml.XmlNodeList = xi.SelectNodes("/stapler_highscore/" + was + "/child::*")
        DataGridView1.Rows.Clear()
        For Each rang As Xml.XmlNode In raenge
            DataGridView1.Rows.Add(rang.Attributes.Item(0).Value, rang.Attributes.Item(1).Value, rang.Attributes.Item(2).Value, rang.Attributes.Item(3).Value)
        Next

    End Sub

    ''' <summary>
    ''' Ranks the finished game in the list for the current mode. If it makes the ten best, it asks
    ''' for a name, inserts the entry and saves highscore.xml. Endless mode ranks by points, the
    ''' other modes by a rate per minute.
    ''' </summary>
    Private Sub eintragen()
        Dim rang As Xml.XmlNode

        Dim schlechtere As Xml.XmlNodeList
        If RadioButton1.Checked Then
            ' Lists are kept best first, so the matched entries are the tail that the new score
            ' beats or ties. schlechtere(0) is the slot the new entry takes. If nothing matches, the
            ' score is not among the ten best.
            schlechtere = xi.SelectNodes("/stapler_highscore/unendlich/child::*[@Punkte<=" & Val(Label7.Text) & "]")
        ElseIf RadioButton2.Checked Then
            ' Height mode ranks by starting rows per minute, rounded to two places: 5 rows in
            ' 00:02:30 gives 2. Replace swaps a comma decimal separator for a dot, which XPath
            ' number literals require.
            schlechtere = xi.SelectNodes("/stapler_highscore/hoehe/child::*[@Hoehe_Zeit<=" + Math.Round((NumericUpDown2.Value / TimeSpan.Parse(Label8.Text).TotalMinutes), 2).ToString().Replace(",", ".") + "]")
        ElseIf RadioButton3.Checked Then
            ' Points mode ranks by points per minute: 1500 points in 00:04:00 gives 375.
            schlechtere = xi.SelectNodes("/stapler_highscore/punkte/child::*[@Punkte_Zeit<=" + Math.Round((Val(Label7.Text) / TimeSpan.Parse(Label8.Text).TotalMinutes), 2).ToString().Replace(",", ".") + "]")
        Else
            schlechtere = xi.SelectNodes("/stapler_highscore/zeit/child::*[@Punkte_Zeit<=" + Math.Round((Val(Label7.Text) / TimeSpan.Parse(Label8.Text).TotalMinutes), 2).ToString().Replace(",", ".") + "]")
        End If
        If schlechtere.Count = 0 Then 'Nicht unter den besten zehn!
            Exit Sub
        End If

        ' Panel5 holds the name prompt, and TextBox2 gets focus with its old text selected. The
        ' loop below keeps the UI running through DoEvents until TextBox2_KeyUp sets spname on
        ' Enter.
        Panel5.Visible = True
        Panel5.BringToFront()

        TextBox2.SelectAll()
        TextBox2.Focus()
        'Warten bis Spieler drückt!
        While spname = "" And an
            Windows.Forms.Application.DoEvents()
        End While
        ' Closing the form during the wait drops the entry.
        If Not an Then Exit Sub

        'Jetzt einen neuen Spieler Highscore einen!
        rang = xi.CreateNode(Xml.XmlNodeType.Element, "Rang", "Rang")
        rang.Attributes.Append(xi.CreateAttribute("Name"))

        rang.Attributes("Name").Value = spname
        ' Cleared at once so that the next prompt waits again.
        spname = ""
        If RadioButton1.Checked Then

            ' Attributes are appended in the order the grid shows them: Name, Punkte, Zeit, Datum.
            rang.Attributes.Append(xi.CreateAttribute("Punkte"))
            rang.Attributes.Append(xi.CreateAttribute("Zeit"))
            rang.Attributes.Append(xi.CreateAttribute("Datum"))

            rang.Attributes("Punkte").Value = Val(Label7.Text)
            rang.Attributes("Zeit").Value = Label8.Text
            rang.Attributes("Datum").Value = Now.Date.ToShortDateString

            ' The new entry goes before the best entry it beats, then the last entry is removed,
            ' so the list stays at ten. Calling the list's label click refreshes the grid and
            ' marks that list's tab.
            xi.SelectNodes("/stapler_highscore/unendlich")(0).InsertBefore(rang, schlechtere(0))
            xi.SelectNodes("/stapler_highscore/unendlich")(0).RemoveChild(xi.SelectNodes("/stapler_highscore/unendlich/child::*[last()]")(0))
            Me.Label13_Click(Me.Label13, System.EventArgs.Empty)
        ElseIf RadioButton2.Checked Then
            rang.Attributes.Append(xi.CreateAttribute("Hoehe_Zeit"))
            rang.Attributes.Append(xi.CreateAttribute("Hoehe"))
            rang.Attributes.Append(xi.CreateAttribute("Datum"))


            rang.Attributes("Datum").Value = Now.Date.ToShortDateString
            rang.Attributes("Hoehe_Zeit").Value = Math.Round((NumericUpDown2.Value / TimeSpan.Parse(Label8.Text).TotalMinutes), 2).ToString().Replace(",", ".")
            rang.Attributes("Hoehe").Value = NumericUpDown2.Value

            xi.SelectNodes("/stapler_highscore/hoehe")(0).InsertBefore(rang, schlechtere(0))
            xi.SelectNodes("/stapler_highscore/hoehe")(0).RemoveChild(xi.SelectNodes("/stapler_highscore/hoehe/child::*[last()]")(0))
            Me.Label14_Click(Me.Label14, System.EventArgs.Empty)
        ElseIf RadioButton3.Checked Then
            ' Datum is appended after Zeit, so the positions match the placeholders: Name,
            ' Punkte_Zeit, Zeit, Datum.
            rang.Attributes.Append(xi.CreateAttribute("Punkte_Zeit"))
            rang.Attributes.Append(xi.CreateAttribute("Zeit"))

            rang.Attributes("Punkte_Zeit").Value = Math.Round((Val(Label7.Text) / TimeSpan.Parse(Label8.Text).TotalMinutes), 2).ToString().Replace(",", ".")
            rang.Attributes("Zeit").Value = Label8.Text
            rang.Attributes.Append(xi.CreateAttribute("Datum"))

            rang.Attributes("Datum").Value = Now.Date.ToShortDateString

            xi.SelectNodes("/stapler_highscore/punkte")(0).InsertBefore(rang, schlechtere(0))
            xi.SelectNodes("/stapler_highscore/punkte")(0).RemoveChild(xi.SelectNodes("/stapler_highscore/punkte/child::*[last()]")(0))
            Me.Label15_Click(Me.Label15, System.EventArgs.Empty)
        ElseIf RadioButton4.Checked Then
            rang.Attributes.Append(xi.CreateAttribute("Punkte_Zeit"))
            rang.Attributes.Append(xi.CreateAttribute("Zeit"))

            rang.Attributes("Punkte_Zeit").Value = Math.Round((Val(Label7.Text) / TimeSpan.Parse(Label8.Text).TotalMinutes), 2).ToString().Replace(",", ".")
            rang.Attributes("Zeit").Value = Label8.Text
            rang.Attributes.Append(xi.CreateAttribute("Datum"))

            rang.Attributes("Datum").Value = Now.Date.ToShortDateString

            xi.SelectNodes("/stapler_highscore/zeit")(0).InsertBefore(rang, schlechtere(0))
            xi.SelectNodes("/stapler_highscore/zeit")(0).RemoveChild(xi.SelectNodes("/stapler_highscore/zeit/child::*[last()]")(0))
            Me.Label16_Click(Me.Label16, System.EventArgs.Empty)
        End If


        xi.Save(My.Application.Info.DirectoryPath + "\highscore.xml")
        ' The matched entries were the last schlechtere.Count of ten, so the new entry sits at row
        ' 10 - Count: with 3 matched it is row 7.
        DataGridView1.Rows.Item(10 - schlechtere.Count).Selected = True
    End Sub

    'Für RadioButtons in Panel4
    Private Sub th(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A change also fires for the button being unchecked; only the newly checked button acts.
        If Not sender.checked Then
            Exit Sub
        End If
        ' The track number is the last character of the name, so R2 and Ri2 both give 2.
        aktsong = Val(sender.name.substring(sender.name.length - 1, 1))

        ' The handlers come off while both groups are set, so the Checked changes below do not
        ' re-enter th.
        RemoveHandler Me.R1.CheckedChanged, AddressOf th
        RemoveHandler Me.R2.CheckedChanged, AddressOf th
        RemoveHandler Me.R3.CheckedChanged, AddressOf th

        RemoveHandler Me.Ri1.CheckedChanged, AddressOf th
        RemoveHandler Me.Ri2.CheckedChanged, AddressOf th
        RemoveHandler Me.Ri3.CheckedChanged, AddressOf th
        Me.R1.Checked = False
        Me.R2.Checked = False
        Me.R3.Checked = False

        Me.Ri1.Checked = False
        Me.Ri2.Checked = False
        Me.Ri3.Checked = False


        DirectCast(Panel4.Controls("R" & aktsong), RadioButton).Checked = True
        DirectCast(Panel3.Controls("Ri" & aktsong), RadioButton).Checked = True

        AddHandler R1.CheckedChanged, AddressOf th
        AddHandler R2.CheckedChanged, AddressOf th
        AddHandler R3.CheckedChanged, AddressOf th

        AddHandler Ri1.CheckedChanged, AddressOf th
        AddHandler Ri2.CheckedChanged, AddressOf th
        AddHandler Ri3.CheckedChanged, AddressOf th
        Call player()
    End Sub
    ''' <summary>
    ''' Stops any playing track and starts the one for aktsong: 1 and 2 pick a file, any other value
    ''' leaves the music off. Timer4 restarts the track half a second after it ends, so a 90-second
    ''' file gives an interval of 90500 ms.
    ''' </summary>
    Sub player()

        Timer4.Stop()
        If back Is Nothing = False Then
            back.Stop()
            back.Dispose()
            back = Nothing
        End If

        Select Case aktsong - 1

            Case 0
                back = New Audio(My.Application.Info.DirectoryPath + "\sound\01_Jap.mp3")
                back.Play()

                Timer4.Interval = back.Duration * 1000 + 500
                Timer4.Start()

            Case 1
                back = New Audio(My.Application.Info.DirectoryPath + "\sound\02_hekt.mp3")
                back.Play()

                Timer4.Interval = back.Duration * 1000 + 500
                Timer4.Start()
        End Select

    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' Keys are ignored while paused, while rows are being cleared, and outside a game.
        If pause Or stopper Or spiel = False Then
            Exit Sub
        End If

        If e.KeyCode = Windows.Forms.Keys.Down Then
            Me.Timer1_Tick(Timer1, System.EventArgs.Empty)
        ElseIf e.KeyCode = Windows.Forms.Keys.Left Then
            'links bewegen
            'x an der grenze?
            For b As Short = 0 To 3
                ' The piece moves only if every cell has a column to its left and that cell holds
                ' no landed or starting block; the piece's own code 1 cells never block. OrElse
                ' keeps X - 1 from being read at column 0.
                If formkos(b).X = 0 OrElse (matrix(formkos(b).X - 1, formkos(b).Y) = 2 Or matrix(formkos(b).X - 1, formkos(b).Y) = 4) Then
                    Exit Sub
                End If
            Next
            For b As Short = 3 To 0 Step -1
                formkos(b).X -= 1
            Next
        ElseIf e.KeyCode = Windows.Forms.Keys.Right Then 'Nach rechts!
            For b As Short = 0 To 3
                ' Same test to the right, with OrElse keeping X + 1 from being read at column 9.
                If formkos(b).X = 9 OrElse (matrix(formkos(b).X + 1, formkos(b).Y) = 2 Or matrix(formkos(b).X + 1, formkos(b).Y) = 4) Then
                    Exit Sub
                End If
            Next
            For b As Short = 3 To 0 Step -1
                formkos(b).X += 1
            Next

        ElseIf e.KeyCode = Windows.Forms.Keys.Up Then
            If formt > 0 Then 'Hat der Stein einen Kern um den er gedreht wird? Nöö...
                ' The turn pivots on formkos(1).
                dreh(1)
            End If

        ElseIf e.KeyCode = Windows.Forms.Keys.Space Then

            If sound Then
                If eff Is Nothing = False Then
                   eff.Stop()
                   eff.Dispose()
                End If
                eff = New Audio(My.Application.Info.DirectoryPath + "\sound\STATIC.wav")
                eff.Play()
            End If
            While Me.pruffer() 'solange pruffer true returnt runtersenken
                Me.Timer1_Tick(Timer1, System.EventArgs.Empty)
            End While
            ' One more tick after the piece can no longer fall freezes it, starts row clearing and
            ' spawns the next piece.
            Me.Timer1_Tick(Timer1, System.EventArgs.Empty)
        End If
        Call aktual() 'Beweglich Bauteile um einen Tick nach unten verschieben!
        ' Moves and turns above change only formkos; these two calls bring the grid in line with
        ' them.
        Call uber()

    End Sub
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        ' During a game, focus goes straight back to TextBox1, which receives all game keys.
        If spiel = True Then TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Turns the falling piece a quarter turn about formkos(wo): each cell's offset (dx, dy) from
    ''' the pivot becomes (-dy, dx). Example: for a T with its pivot at (4,5), (3,5) goes to (4,4),
    ''' (5,5) to (4,6) and (4,6) to (3,5). The whole turn is dropped if any new cell leaves the grid
    ''' or hits a landed or starting block.
    ''' </summary>
    Public Sub dreh(ByVal wo As Integer) 'Drehen!
        ' The sound plays before the checks, so a blocked turn plays it too.
        If sound Then

            If eff Is Nothing = False Then
               eff.Stop()
               eff.Dispose()
            End If

            eff = New Audio(My.Application.Info.DirectoryPath + "\sound\ELBOUNCE.wav")
            eff.Play()
        End If
        Dim formkos2(3) As Point
        For i As Integer = 0 To 3

            'Drehorganisation
            formkos2(i).X = formkos(wo).X + (formkos(wo).Y - formkos(i).Y)
            formkos2(i).Y = formkos(wo).Y - (formkos(wo).X - formkos(i).X)


            ' All checks run on the copy, so a rejected turn leaves formkos unchanged.
            If formkos2(i).X < 0 Or formkos2(i).X > 9 Or formkos2(i).Y < 0 Or formkos2(i).Y > 17 Then
                Exit Sub
            End If

        Next

        For o As Integer = 0 To 3

            If matrix(formkos2(o).X, formkos2(o).Y) = 2 Or matrix(formkos2(o).X, formkos2(o).Y) = 4 Then
                Exit Sub
            End If

        Next
        ' formkos now refers to the new array; the counter wraps from 3 back to 0.
        formkos = formkos2
        dreht += 1
        If dreht = 4 Then
            dreht = 0
        End If
    End Sub

    ''' <summary>
    ''' Starts a new game from the settings panel with the chosen level, starting height and mode.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        'Grundvariablen und Settings
        matrix = New Integer(9, 17) {}
        spname = ""
        ' The drop interval starts at 800 ms and loses 70 ms for each level above 1, so starting
        ' at level 4 gives 590 ms.
        Timer1.Interval = 800
        If CheckBox1.Checked Then 'Setting aller vorigen Einstellungen
            Timer1.Interval -= (NumericUpDown1.Value - 1) * 70 'Level
            Label9.Text = NumericUpDown1.Value
        End If
        If CheckBox2.Checked Then
            ' The starting height fills the bottom rows with starting blocks (4): height 3 covers
            ' rows 17, 16 and 15. Each row gets 1 to 7 placements at random columns 0 to 9, and
            ' repeats land on a cell already set, so no row starts complete.
            For y As Int16 = 17 To 17 - NumericUpDown2.Value + 1 Step -1 'Anfangshöhe
                Dim anz As Int16 = Rnd() * 6
                For o As Int16 = 0 To anz
                    Dim kos As Int16 = Rnd() * 9
                    If matrix(kos, y) = 2 Then
                        While matrix(kos, y) = 2
                            kos = Rnd() * 9
                        End While
                    End If
                    matrix(kos, y) = 4
                Next
            Next
        End If
        spiel = True
        ' The first neu call turns this into the falling shape and draws a new preview.
        vorformt = Rnd() * 6

        'Fertigmachen!!!
        Panel2.Visible = False
        Panel1.Visible = True
        TextBox1.Focus()
        Call neu()
        Timer1.Start()
        Timer2.Start()

        'Variablen beim höhestart oder niedrigstart(bei level)
        zeit = New TimeSpan
        Timer3.Start()


        ' Each starting row is worth 100 points, scaled by level in punkter when rising speed is
        ' on.
        If CheckBox2.Checked Then
            punkter(NumericUpDown2.Value * 100)
        End If

    End Sub

    ''' <summary>
    ''' Adds one second per tick and shows the time in Label8, which eintragen parses back as the
    ''' game time. In time mode the game is won once the minutes chosen in ComboBox2 have passed:
    ''' with 5 selected, after 300 ticks.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        zeit += New TimeSpan(0, 0, 1)
        Dim stu As String = zeit.Hours
        Dim min As String = zeit.Minutes
        Dim sek As String = zeit.Seconds


        If stu.Length = 1 Then
            stu = 0 & stu
        End If
        If min.Length = 1 Then
            min = 0 & min
        End If
        If sek.Length = 1 Then
            sek = 0 & sek
        End If

        Label8.Text = stu + ":" + min + ":" + sek

        If RadioButton4.Checked Then
            If zeit.TotalMinutes >= Val(ComboBox2.SelectedItem) Then
                Call gewinn()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the options panel with the game paused. pause is forced False first, so the Button5
    ''' toggle always ends up paused.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        pause = False
        Call Button5_Click(Button5, System.EventArgs.Empty)
        Panel3.Visible = True
    End Sub

    ''' <summary>
    ''' Toggles pause, stopping or restarting dropping, drawing and the clock together, and shows
    ''' the overlay Label10 while paused.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        pause = Not pause
        Label10.Visible = pause
        Timer1.Enabled = Not pause
        Timer2.Enabled = Not pause
        Timer3.Enabled = Not pause
    End Sub

    ''' <summary>
    ''' The game is paused before the question, and No leaves it paused. Yes toggles pause off again
    ''' before the timers stop, so pause is False for the next game.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        pause = False
        Call Button5_Click(Button5, System.EventArgs.Empty)

        If MsgBox("Wollen Sie wirklich beenden und zum Menü zurückkehren?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub

        End If
        Call Button5_Click(Button5, System.EventArgs.Empty)

        spiel = False
        matrix = New Integer(9, 17) {}

        akt = False
        Timer1.Stop()
        Timer2.Stop()
        Timer3.Stop()

        ' Only endless mode offers a highscore entry when quitting; the other modes just show
        ' their list.
        If Me.RadioButton1.Checked = True Then 'Punkte eintragen
            Call eintragen()
        ElseIf RadioButton2.Checked = True Then
            Call Label14_Click(Label14, System.EventArgs.Empty)
        ElseIf RadioButton3.Checked = True Then
            Call Label15_Click(Label15, System.EventArgs.Empty)
        ElseIf RadioButton4.Checked Then
            Call Label16_Click(Label16, System.EventArgs.Empty)
        End If

        Label7.Text = 0
        Label8.Text = "00:00:00"
        Label9.Text = 1

        Panel1.Visible = False
        Panel6.Visible = True

    End Sub

    ''' <summary>
    ''' Height mode needs starting rows, so choosing it checks CheckBox2.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then CheckBox2.Checked = True
    End Sub

    ''' <summary>
    ''' While height mode is selected, unchecking CheckBox2 checks it again at once.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If RadioButton2.Checked Then CheckBox2.Checked = True
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        Panel2.Visible = False
        Panel6.Visible = True

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Only the panel is hidden; a game paused by Button4 stays paused until Button5 is
        ' pressed.
        Panel3.Visible = False
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        ' This flag gates the effect sounds for row clearing, turning and the hard drop;
        ' background music is handled by player.
        sound = CheckBox3.Checked
    End Sub

    ''' <summary>
    ''' Restarts the track each time its duration has passed, as set up in player.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        back.Stop()
        back.Play()
    End Sub


    ''' <summary>
    ''' The title image is split in two: the left half minimizes the window, the right half closes
    ''' it, which starts the fade-out in Form1_FormClosing.
    ''' </summary>
    Private Sub PictureBox3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseDown
        If e.X < PictureBox3.Width / 2 Then
            WindowState = FormWindowState.Minimized

        End If
        If e.X >= PictureBox3.Width / 2 Then
            Me.Close()
        End If
    End Sub

    Private Sub PictureBox3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.MouseLeave
        PictureBox3.Image = My.Resources.minx
    End Sub

    ''' <summary>
    ''' The hover image follows the half under the mouse, matching the click areas in
    ''' PictureBox3_MouseDown.
    ''' </summary>
    Private Sub PictureBox3_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseMove
        If e.X < PictureBox3.Width / 2 Then
            PictureBox3.Image = My.Resources.minx1

        End If
        If e.X >= PictureBox3.Width / 2 Then
            PictureBox3.Image = My.Resources.minx2
        End If
    End Sub

    Private Sub Form1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        Timer5.Stop()
    End Sub

    ''' <summary>
    ''' While the mouse is held on the form, moves the window so the grab point stays under the
    ''' cursor. vorcoord is that point in form coordinates, set on MouseDown.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        Top = Cursor.Position.Y - vorcoord.Y
        Left = Cursor.Position.X - vorcoord.X
    End Sub
    Private vorcoord As Point
    ''' <summary>
    ''' True while the form is open. FormClosing clears it, which ends the wait loops and turns
    ''' Timer7's fade-in into a fade-out.
    ''' </summary>
    Private an As Boolean = True
    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        vorcoord = e.Location
        Timer5.Start()
    End Sub

    Private Sub TextBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress

    End Sub

    ''' <summary>
    ''' Enter with a non-empty name hides the prompt and hands the name to eintragen through spname.
    ''' </summary>
    Private Sub TextBox2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyUp
        If e.KeyCode = Keys.Enter And TextBox2.Text <> "" Then
            Panel5.Visible = False
            spname = TextBox2.Text

        End If
    End Sub

    ''' <summary>
    ''' Shows the endless list. ImageIndex 1 marks the selected tab, 0 the others.
    ''' </summary>
    Private Sub Label13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label13.Click

        Call highfuell("unendlich")
        DataGridView1.Columns(0).HeaderText = "Name"
        DataGridView1.Columns(1).HeaderText = "Punkte"
        DataGridView1.Columns(2).HeaderText = "Zeit"
        DataGridView1.Columns(3).HeaderText = "Datum"

        Label13.ImageIndex = 1


        Label14.ImageIndex = 0

        Label15.ImageIndex = 0

        Label16.ImageIndex = 0


    End Sub

    ''' <summary>
    ''' Shows the height list, whose second column is starting rows per minute.
    ''' </summary>
    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click

        Call highfuell("hoehe")
        DataGridView1.Columns(0).HeaderText = "Name"
        DataGridView1.Columns(1).HeaderText = "Höhe/Zeit"
        DataGridView1.Columns(2).HeaderText = "Höhe"
        DataGridView1.Columns(3).HeaderText = "Datum"
        Label13.ImageIndex = 0

        Label14.ImageIndex = 1


        Label15.ImageIndex = 0

        Label16.ImageIndex = 0
    End Sub

    ''' <summary>
    ''' Shows the points list, ranked by points per minute.
    ''' </summary>
    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click

        Call highfuell("punkte")
        DataGridView1.Columns(0).HeaderText = "Name"
        DataGridView1.Columns(1).HeaderText = "Punkte/Zeit"
        DataGridView1.Columns(2).HeaderText = "Zeit"
        DataGridView1.Columns(3).HeaderText = "Datum"

        Label13.ImageIndex = 0

        Label14.ImageIndex = 0
        Label15.ImageIndex = 1

        Label16.ImageIndex = 0
    End Sub
    ''' <summary>
    ''' Shows the time-mode list, ranked by points per minute like the points list.
    ''' </summary>
    Private Sub Label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label16.Click

        Call highfuell("zeit")
        DataGridView1.Columns(0).HeaderText = "Name"
        DataGridView1.Columns(1).HeaderText = "Punkte/Zeit"
        DataGridView1.Columns(2).HeaderText = "Zeit"
        DataGridView1.Columns(3).HeaderText = "Datum"

        Label13.ImageIndex = 0

        Label14.ImageIndex = 0

        Label15.ImageIndex = 0
        Label16.ImageIndex = 1


    End Sub

    ''' <summary>
    ''' Hover shows image 2, except on the selected tab, which keeps image 1.
    ''' </summary>
    Private Sub Label13_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label13.MouseEnter, Label14.MouseEnter, Label15.MouseEnter, Label16.MouseEnter
        If sender.ImageIndex <> 1 Then
            sender.ImageIndex = 2
        End If
    End Sub

    Private Sub Label13_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label13.MouseLeave, Label14.MouseLeave, Label15.MouseLeave, Label16.MouseLeave
        If sender.ImageIndex <> 1 Then
            sender.ImageIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Leaves the highscore panel for the settings panel, where Button2 starts a game.
    ''' </summary>
    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Panel6.Visible = False
        Panel2.Visible = True
    End Sub
    ''' <summary>
    ''' Fires once, after Timer6's interval, to end the current benach wait.
    ''' </summary>
    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        Label17.Visible = False
        weiter = True
        Timer6.Stop()
    End Sub


    ''' <summary>
    ''' Each tick moves the opacity by 0.1: up to 1 while an is True, and down to 0 once closing has
    ''' begun. At 0 it sets redy and closes again, so Form1_FormClosing lets the close through.
    ''' </summary>
    Private Sub Timer7_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer7.Tick
        If Opacity < 1 And an Then
            Opacity += 0.1
        ElseIf an = False And Opacity > 0 Then
            Opacity -= 0.1
        ElseIf an = False And Opacity = 0 Then
            redy = True
            Me.Close()
        End If
    End Sub
End Class
