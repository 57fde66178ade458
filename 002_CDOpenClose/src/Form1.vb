Imports System.ComponentModel
Imports System.Timers

Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Public Shared Sub Main()
        Application.Run(New Form1())
    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Visible = False
        ' firstTick starts at 1, so the sound plays only on the first Timer1 tick; later ticks
        ' only reopen the tray.
        If firstTick = 1 Then
            ' Flag 1 plays the sound asynchronously, so the tick returns without waiting for it to
            ' end.
            sndPlaySound("C:\WINDOWS\pbrectrp.wav", 1)
        End If
        firstTick = 0
        OpenCDTray()
        Exit Sub
    End Sub
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Timer3 acts once: it starts Timer2 and turns itself off, after which Timer2 closes the
        ' tray on every tick.
        Timer2.Enabled = True
        Timer3.Enabled = False
        Exit Sub
    End Sub
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        CloseCDTray()
        Exit Sub
    End Sub

    ' allow program to open and close  cd tray
    Declare Function mciSendString Lib "winmm.dll" Alias "mciSendStringA" (ByVal lpstrCommand As String, ByVal lpReturnString As String, ByVal uReturnLength As Integer, ByVal hwndCallback As Integer) As Integer
    ' allow program to play wav file
    Declare Function sndPlaySound Lib "winmm.dll" Alias "sndPlaySoundA" (ByVal lpszSoundName As String, ByVal uFlags As Integer) As Integer
    Dim firstTick As Integer = 1
    Function OpenCDTray()
        mciSendString("set cdAudio door open", CStr(0), 0, 0)
        Exit Function
    End Function
    Function CloseCDTray()
        mciSendString("set cdAudio door Closed", CStr(0), 0, 0)
        Exit Function
    End Function


    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        sndPlaySound("C:\Documents and Settings\Alex Sample.HOMEPC\My Documents\My Music\Media\pbrectrp.wav", 1)
    End Sub
End Class
