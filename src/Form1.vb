' Renders the text box contents into a 96×16 black-and-white bitmap, shows it enlarged four times,
' and packs its pixels into the shared Daten buffer. That buffer then goes out either as a UDP
' datagram or over the serial port as hex digits between fixed command bytes. Zeichnen draws and
' calls Copy, which fills Daten. Send_UDP and Uebertragen only read Daten, so Zeichnen must run
' first for new text to be sent. The buttons, list boxes, check box and timer all drive this
' draw-then-send chain.
Imports System.Drawing.Imaging

Public Class Form1
    ''' <summary>
    ''' One client is reused for every send.
    ''' </summary>
    Dim Cl As New Net.Sockets.UdpClient
    ''' <summary>
    ''' The index is the order in which Copy packs bytes within one 32-column band: four bytes per
    ''' row, row by row. The value is the Daten slot in that band. It holds 1 to 64 once each, so
    ''' the three bands fill Daten(1) to Daten(192) without overlap.
    ''' </summary>
    Dim Umsetzung() As Integer = {52, 56, 60, 64, 4, 8, 12, 16, 20, 24, 28, 32, 36, 40, 44, 48, 51, 55, 59, 63, 3, 7, 11, 15, 19, 23, 27, 31, 35, 39, 43, 47, 50, 54, 58, 62, 2, 6, 10, 14, 18, 22, 26, 30, 34, 38, 42, 46, 49, 53, 57, 61, 1, 5, 9, 13, 17, 21, 25, 29, 33, 37, 41, 45}

    ''' <summary>
    ''' 96×16 pixels is three bands of 32×16, which makes 192 packed bytes.
    ''' </summary>
    Dim BM As New Bitmap(96, 16)
    Dim BM2 As New Bitmap(384, 64)
    Dim Zahl As Integer = 240
    Dim Header() As Byte = {&H54, &H30, &H30, &H30, &H30, &H30, &H35, &H30, &H31, &H30, &H33, &H30, &H35, &H30, &H31, &H30, &H30, &H44}
    Dim Ende() As Byte = {&H52, &H66, &H66, &H30, &H31, &H30, &H35, &H30, &H30, &H30, &H30, &H30, &H30, &H30, &H30, &H30, &H30, &H31, &H34, &H30, &H62, &H30, &H36, &H30, &H65, &H31, &H32, &H31, &H61, &H33, &H37, &H30, &H32, &H51}
    ''' <summary>
    ''' Indexes 0 to 205. Daten(0) is the mode byte, 1 to 192 hold pixels and 200 holds brightness.
    ''' Send_UDP sends indexes 0 to 200.
    ''' </summary>
    Dim Daten(205) As Byte
    Dim M As Integer = 0
    Dim Zaehler As Integer = 0
    ''' <summary>
    ''' Starts True, so the first Button6 click sends the non-inverted byte.
    ''' </summary>
    Dim inv As Boolean = True

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Zeichnen()

    End Sub
    ''' <summary>
    ''' Returns 1 only for exact opaque black. Zeichnen draws with single-bit text rendering, so
    ''' text pixels are pure black.
    ''' </summary>
    Private Function isPunkt(ByVal BM As Bitmap, ByVal x As Integer, ByVal y As Integer) As Integer
        If BM.GetPixel(x, y).ToArgb() = Color.Black.ToArgb Then Return 1
        Return 0
    End Function
    Public Sub Copy(ByVal BM As Bitmap)
        Dim Y, X, Y2, Y3, YY As Integer
        Dim X3, XX As Integer
        PB2.Image = BM2
        Dim MyGraphicsMem As Graphics = Graphics.FromImage(BM2)
        Dim Pinsel As New SolidBrush(Color.White)

        ' Each source pixel becomes a 4×4 block in BM2.
        For X = 0 To 95
            For Y = 0 To 15
                Dim A As Color = BM.GetPixel(X, Y)
                Pinsel.Color = A
                MyGraphicsMem.FillRectangle(Pinsel, X * 4, Y * 4, 4, 4)
            Next
        Next
        ' Also clears the mode and brightness bytes, which Send_UDP rewrites before every send.
        For X = 0 To 200
            Daten(X) = 0
        Next

        ' Band Y3 covers columns 32*Y3 to 32*Y3+31, and X3 counts 0 to 63 across its 16 rows × 4
        ' bytes.
        For Y3 = 0 To 2
            X3 = 0
            For Y2 = 0 To 15
                For X = 0 To 3
                    XX = X * 8 + 32 * Y3
                    YY = 0
                    ' The leftmost pixel of each group of eight is the least significant bit. If
                    ' only pixels XX+0 and XX+7 are black, YY is 1+128=129.
                    YY = YY + isPunkt(BM, XX + 0, Y2) * 1
                    YY = YY + isPunkt(BM, XX + 1, Y2) * 2
                    YY = YY + isPunkt(BM, XX + 2, Y2) * 4
                    YY = YY + isPunkt(BM, XX + 3, Y2) * 8
                    YY = YY + isPunkt(BM, XX + 4, Y2) * 16
                    YY = YY + isPunkt(BM, XX + 5, Y2) * 32
                    YY = YY + isPunkt(BM, XX + 6, Y2) * 64
                    YY = YY + isPunkt(BM, XX + 7, Y2) * 128

                    ' Example: Y3=1 and X3=0 give Umsetzung(0)=52, so the byte goes to Daten(116).
                    Daten(Umsetzung(X3) + 64 * Y3) = YY
                    X3 = X3 + 1
                Next
            Next

        Next



        Pinsel.Dispose()
        MyGraphicsMem.Dispose()
    End Sub
    Private Sub Zeichnen()
        Try
            ' A bad number or font throws into the empty Catch, which skips Copy and leaves the
            ' previous Daten in place.
            Dim FontGröße As Integer = Integer.Parse(LBFontsize.Text)
            Using Schrift As New Font(ListBox1.Text, FontGröße, If(CBFett.Checked, FontStyle.Bold, FontStyle.Regular)),
                  Formatierung As New StringFormat(StringFormatFlags.NoFontFallback)
                ' Tries y from -20 upward and stops at the first offset where the text reaches row
                ' 15 in columns 0 to 63. If none does, the last drawing stays at y=20.
                Dim y As Integer = -20
                Do While True
                    PB.Image = BM

                    Dim MyGraphicsMem As Graphics = Graphics.FromImage(BM)
                    MyGraphicsMem.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
                    MyGraphicsMem.FillRectangle(System.Drawing.Brushes.White, 0, 0, BM.Width, BM.Height)
                    MyGraphicsMem.DrawString(TextBox1.Text, Schrift, System.Drawing.Brushes.Black, -2, y, Formatierung)
                    MyGraphicsMem.Dispose()
                    For x As Integer = 0 To 63
                        Dim A As Color = BM.GetPixel(x, 15)
                        If A.ToArgb = Color.Black.ToArgb Then Exit Do
                    Next
                    y = y + 1
                    If y > 20 Then Exit Do
                Loop
            End Using

            Copy(BM)


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Any of the four lists redraws and sends.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged, LBFontsize.SelectedIndexChanged, LBOffset.SelectedIndexChanged, LBHell.SelectedIndexChanged
        Zeichnen()
        Send_UDP(False)
    End Sub

    Private Sub CBFett_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBFett.CheckedChanged
        Zeichnen()
        Send_UDP(False)
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LBHell.Text = "5"
        PB.Image = BM
        PB2.Image = BM2
        For Each Familie As FontFamily In FontFamily.Families
            ListBox1.Items.Add(Familie.Name)
        Next
        LBFontsize.Text = "12"
        LBOffset.Text = "4"
    End Sub
    Public Sub Read()
        SP.ReadExisting()

    End Sub

    ''' <summary>
    ''' Waits up to 100×5 ms for any input and then discards it without checking its content.
    ''' </summary>
    Public Sub ReadOne()
        Dim I As Integer
        Do While (SP.BytesToRead = 0) And (I < 100)
            System.Threading.Thread.Sleep(5)
            I = I + 1
        Loop
        SP.ReadExisting()
    End Sub

    Private Sub Uebertragen()
        ' The open sits outside the Try, so a failed open throws before any write. Once it is
        ' open, Finally closes it even if a write throws.
        SP.Open()
        Try
            SP.Write("F")
            ReadOne()
            SP.Write("L")

            ReadOne()
            SP.Write(Header, 0, Header.GetLength(0))

            ReadOne()
            ' Header and Ende carry their values as hex digits in ASCII; the 192 picture bytes Daten(1) to
            ' Daten(192) go the same way, as 384 digits.
            SP.Write(BitConverter.ToString(Daten, 1, 192).Replace("-", "").ToLower)
            ReadOne()
            SP.Write(Ende, 0, Ende.GetLength(0))
            ReadOne()
            SP.Write("G")
            ReadOne()
        Finally
            SP.Close()
        End Try

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Uebertragen()
    End Sub

    ''' <summary>
    ''' Sends one command byte, waits 100 ms, then reads a single character.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        SP.Open()
        Try
            SP.Write("X")
            System.Threading.Thread.Sleep(100)
            SP.ReadChar()
        Finally
            SP.Close()
        End Try

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim t As String = Zahl.ToString
        ' For example, 240 becomes "A 240 B". PadLeft(3) keeps the width for shorter numbers. Zahl
        ' drops after the text is built, so the next click shows 239.
        t = "A " + t.PadLeft(3) + " B"
        TextBox1.Text = t
        Zahl = Zahl - 1
        Zeichnen()
        Uebertragen()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' For example, 7 becomes "A/B    7".
        TextBox1.Text = "A/B" + Zaehler.ToString.PadLeft(5)
        Zeichnen()
        Zaehler = Zaehler + 1
        Send_UDP(False)
    End Sub

    Private Sub Send_UDP(ByVal Invers As Boolean)
        ' The address comes from FMain's text box.
        Send_UDP(Invers, LBHell.Text, FMain.TBIP.Text)
    End Sub

    ''' <summary>
    ''' Sends the frame that Copy packed last, with the brightness and to the address given.
    ''' </summary>
    Public Sub Send_UDP(ByVal Invers As Boolean, ByVal Helligkeit As String, ByVal IP As String)
        ' Daten(0) is &HA5 when Invers is set, otherwise &HA4.
        Daten(0) = If(Invers, &HA5, &HA4)
        ' Text that is not a number, or a value outside 0 to 255, throws here, and nothing in this
        ' method catches it.
        Dim Hell As Byte = Integer.Parse(Helligkeit)
        Daten(200) = Hell
        Cl.EnableBroadcast = True
        ' The title shows how many bytes Send returned, which is 201 on success.
        Me.Text = Cl.Send(Daten, 201, IP, 6556).ToString
    End Sub


    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        inv = Not inv
        Send_UDP(inv)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim Heute As DateTime = Now
        ' "hh" is a 12-hour clock, so 13:05:09 shows as 01:05:09.
        TextBox1.Text = Format(Heute, "hh:mm:ss")
        Zeichnen()
        Send_UDP(False)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Starts or stops the once-per-tick redraw and send.
        Timer1.Enabled = Not Timer1.Enabled
    End Sub
End Class
