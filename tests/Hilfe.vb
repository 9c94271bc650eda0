Imports System.IO
Imports System.Reflection

''' <summary>
''' What the tests share: Form1 started as the program starts it, its private parts reached by
''' name, the player's answers, and events pumped while a test waits.
''' </summary>
Module Hilfe
    Private Const Alle As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    ''' <summary>The exe's folder, where the game keeps highscore.xml and settings.xml.</summary>
    Public ReadOnly Property Ordner As String
        Get
            Return Path.GetDirectoryName(GetType(Form1).Assembly.Location)
        End Get
    End Property

    ''' <summary>Makes the main form through the program's own start and shows it.</summary>
    Public Function Starte(Optional ByVal frisch As Boolean = True) As Form1
        If frisch Then
            File.Delete(Path.Combine(Ordner, "highscore.xml"))
            File.Delete(Path.Combine(Ordner, "settings.xml"))
        End If
        Dim app As New Stapler.My.MyApplication()
        Rufe(app, "OnCreateMainForm")
        Dim f As Form1 = app.GetType().GetProperty("MainForm", Alle).GetValue(app)
        f.Show()
        Warte(100)
        Return f
    End Function

    Public Sub Warte(ByVal ms As Integer)
        Dim bis As Date = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop While Now < bis
    End Sub

    Public Function Feld(ByVal o As Object, ByVal name As String) As Object
        Return o.GetType().GetField(name, Alle).GetValue(o)
    End Function

    Public Sub Setze(ByVal o As Object, ByVal name As String, ByVal wert As Object)
        o.GetType().GetField(name, Alle).SetValue(o, wert)
    End Sub

    Public Function Rufe(ByVal o As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return o.GetType().GetMethod(name, Alle).Invoke(o, args)
    End Function

    Public Function Brett(ByVal f As Form1) As Integer(,)
        Return Feld(f, "matrix")
    End Function

    Public Function Stein(ByVal f As Form1) As Point()
        Return DirectCast(Feld(f, "formkos"), Point()).Clone()
    End Function

    ''' <summary>A key pressed in TextBox1, where the game reads its keys.</summary>
    Public Sub Taste(ByVal f As Form1, ByVal k As Keys)
        Rufe(f.TextBox1, "OnKeyDown", New KeyEventArgs(k))
        Warte(30)
    End Sub

    ''' <summary>Once the name panel shows, types the name into TextBox2 and presses Enter.</summary>
    Public Sub Antworte(ByVal f As Form1, ByVal name As String)
        AddHandler f.Panel5.VisibleChanged,
            Sub()
                If f.Panel5.Visible Then
                    f.BeginInvoke(Sub()
                                      f.TextBox2.Text = name
                                      Rufe(f.TextBox2, "OnKeyUp", New KeyEventArgs(Keys.Enter))
                                  End Sub)
                End If
            End Sub
    End Sub

    ''' <summary>Presses the button of the next message box that opens.</summary>
    Public Sub Bestaetige(ByVal knopf As String)
        Dim t As New Timer() With {.Interval = 100}
        AddHandler t.Tick,
            Sub()
                For Each g As Form In Application.OpenForms
                    For Each c As Control In g.Controls
                        If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = knopf Then
                            t.Stop()
                            DirectCast(c, Button).PerformClick()
                            Return
                        End If
                    Next
                Next
            End Sub
        t.Start()
    End Sub

    ''' <summary>What the audio stand-in prints while the action runs.</summary>
    Public Function Hoere(ByVal aktion As Action) As String
        Dim alt As TextWriter = Console.Out
        Dim mit As New StringWriter()
        Console.SetOut(mit)
        Try
            aktion()
        Finally
            Console.SetOut(alt)
        End Try
        Return mit.ToString()
    End Function

    ''' <summary>The ranks of one list in highscore.xml.</summary>
    Public Function Liste(ByVal name As String) As Xml.XmlNodeList
        Dim xml As New Xml.XmlDocument()
        xml.Load(Path.Combine(Ordner, "highscore.xml"))
        Return xml.SelectNodes("/stapler_highscore/" & name & "/*")
    End Function
End Module
