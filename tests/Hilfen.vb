''' <summary>
''' Drives the program's forms as a user would, and listens on the panel's port 6556 on this
''' machine.
''' </summary>
Module Hilfen

    ''' <summary>
    ''' Points the default FMain, whose TBIP Form1 sends to, at this machine.
    ''' </summary>
    Public Function Haupt() As FMain
        Dim F As FMain = LEDDisplay.My.MyProject.Forms.FMain
        F.TBIP.Text = "127.0.0.1"
        F.Show()
        Return F
    End Function

    Public Function NeuesFMain() As FMain
        Dim F As New FMain
        F.TBIP.Text = "127.0.0.1"
        F.Show()
        Return F
    End Function

    Public Sub Warte(ByVal ms As Integer)
        Dim Ende As Date = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < Ende
    End Sub

    ''' <summary>
    ''' Calls a control's protected event method, as the mouse does.
    ''' </summary>
    Public Sub Ausloesen(ByVal Ziel As Control, ByVal Methode As String, ByVal e As EventArgs)
        Ziel.GetType.GetMethod(Methode, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Ziel, New Object() {e})
    End Sub

    Public Function Schwarz(ByVal Bild As Image, ByVal X As Integer, ByVal Y As Integer) As Boolean
        Return CType(Bild, Bitmap).GetPixel(X, Y).ToArgb = Color.Black.ToArgb
    End Function

    Public Function SchwarzePunkte(ByVal Bild As Image) As List(Of Point)
        Dim Punkte As New List(Of Point)
        For X As Integer = 0 To Bild.Width - 1
            For Y As Integer = 0 To Bild.Height - 1
                If Schwarz(Bild, X, Y) Then Punkte.Add(New Point(X, Y))
            Next
        Next
        Return Punkte
    End Function

    ''' <summary>
    ''' Returns the frames that reach 127.0.0.1:6556 while Aktion runs.
    ''' </summary>
    Public Function Empfange(ByVal Aktion As Action) As List(Of Byte())
        Dim Frames As New List(Of Byte())
        Using Panel As New UdpClient(New IPEndPoint(IPAddress.Loopback, 6556))
            Aktion()
            Warte(200)
            While Panel.Available > 0
                Frames.Add(Panel.Receive(Nothing))
            End While
        End Using
        Return Frames
    End Function

    Public Function NeuesElement(ByVal F As FMain, ByVal Knopf As Button) As Element
        Knopf.PerformClick()
        Return F.TV.SelectedNode.Tag
    End Function

End Module

''' <summary>
''' Each test runs in a folder of its own, where LED.XML goes, and the forms that it opened are
''' closed after it; the default FMain stays for the next.
''' </summary>
Public MustInherit Class Testfall
    Implements IDisposable

    Public Sub New()
        Dim Ordner As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(Ordner)
        Environment.CurrentDirectory = Ordner
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            If F IsNot LEDDisplay.My.MyProject.Forms.FMain Then F.Dispose()
        Next
    End Sub

End Class
