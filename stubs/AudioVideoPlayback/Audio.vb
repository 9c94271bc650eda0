' Stand-in for Microsoft.DirectX.AudioVideoPlayback.Audio, which no package registry serves and
' which drives a sound device. It plays nothing: it opens the file, reads its length from the file
' itself (a WAV's header, or an MP3's first frame header and the file's size), and Play and Stop
' each write one line naming the file to standard output, so a run shows what would sound.
Imports System.IO

Public Class Audio
    Implements IDisposable

    Private ReadOnly datei As String
    Private ReadOnly sekunden As Double

    Public Sub New(ByVal fileName As String)
        datei = fileName
        Using strom As FileStream = File.OpenRead(fileName)
            Dim kopf(CInt(Math.Min(strom.Length, 4096)) - 1) As Byte
            strom.Read(kopf, 0, kopf.Length)
            If kopf.Length >= 44 AndAlso Text.Encoding.ASCII.GetString(kopf, 0, 4) = "RIFF" Then
                sekunden = WavDauer(kopf)
            Else
                sekunden = Mp3Dauer(kopf, strom.Length)
            End If
        End Using
    End Sub

    ''' <summary>Length in seconds.</summary>
    Public ReadOnly Property Duration() As Double
        Get
            Return sekunden
        End Get
    End Property

    Public Sub Play()
        Console.WriteLine("Audio.Play " & datei)
    End Sub

    Public Sub [Stop]()
        Console.WriteLine("Audio.Stop " & datei)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    ' Walks the RIFF chunks: byte rate from "fmt ", length from the size of "data".
    Private Shared Function WavDauer(ByVal kopf As Byte()) As Double
        Dim byteRate As Integer = 0
        Dim pos As Integer = 12
        While pos + 8 <= kopf.Length
            Dim name As String = Text.Encoding.ASCII.GetString(kopf, pos, 4)
            Dim groesse As Integer = BitConverter.ToInt32(kopf, pos + 4)
            If name = "fmt " Then byteRate = BitConverter.ToInt32(kopf, pos + 16)
            If name = "data" Then Return If(byteRate > 0, groesse / byteRate, 0)
            pos += 8 + groesse + (groesse And 1)
        End While
        Return 0
    End Function

    ' MPEG-1 Layer III: the bit rate of the first frame, taken as constant over the file.
    Private Shared Function Mp3Dauer(ByVal kopf As Byte(), ByVal laenge As Long) As Double
        Dim raten() As Integer = {0, 32, 40, 48, 56, 64, 80, 96, 112, 128, 160, 192, 224, 256, 320}
        For i As Integer = 0 To kopf.Length - 4
            If kopf(i) = &HFF AndAlso (kopf(i + 1) And &HFE) = &HFA Then
                Dim index As Integer = kopf(i + 2) >> 4
                If index > 0 AndAlso index < 15 Then Return (laenge - i) * 8 / (raten(index) * 1000.0)
            End If
        Next
        Return 0
    End Function
End Class
