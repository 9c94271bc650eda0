Imports System.IO
Imports System.Reflection

''' <summary>
''' What the tests share: Form1 started as the program starts it, its private parts reached by
''' name, and events pumped while a test waits.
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
End Module
