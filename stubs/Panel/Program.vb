' Stand-in for the 96×16 LED panel, which cannot be had here: listens on UDP port 6556 and prints
' each 201-byte frame that it receives as the mode, the brightness and 16 lines of 96 characters,
' '#' for a lit LED and '.' for a dark one.
Module Program
    ' The panel's byte order, as Form1 writes it: entry k of a band is row k \ 4, bytes k Mod 4.
    ReadOnly Umsetzung() As Integer = {52, 56, 60, 64, 4, 8, 12, 16, 20, 24, 28, 32, 36, 40, 44, 48, 51, 55, 59, 63, 3, 7, 11, 15, 19, 23, 27, 31, 35, 39, 43, 47, 50, 54, 58, 62, 2, 6, 10, 14, 18, 22, 26, 30, 34, 38, 42, 46, 49, 53, 57, 61, 1, 5, 9, 13, 17, 21, 25, 29, 33, 37, 41, 45}

    Sub Main()
        Dim Empfaenger As New UdpClient(New IPEndPoint(IPAddress.Loopback, 6556))
        Console.WriteLine("Panel stand-in listening on 127.0.0.1:6556")
        Do
            Dim Absender As IPEndPoint = Nothing
            Dim Daten() As Byte = Empfaenger.Receive(Absender)
            If Daten.Length < 201 Then
                Console.WriteLine("Short frame of " & Daten.Length & " bytes")
                Continue Do
            End If
            Dim Invers As Boolean = Daten(0) = &HA5
            Console.WriteLine("Frame from " & Absender.ToString & ": " & If(Invers, "inverted", "normal") &
                              ", brightness " & Daten(200))
            Dim Bild(15, 95) As Boolean
            For Band As Integer = 0 To 2
                For k As Integer = 0 To 63
                    Dim Wert As Byte = Daten(Umsetzung(k) + 64 * Band)
                    For Bit As Integer = 0 To 7
                        Bild(k \ 4, (k Mod 4) * 8 + 32 * Band + Bit) = (Wert And (1 << Bit)) <> 0
                    Next
                Next
            Next
            For Y As Integer = 0 To 15
                Dim Zeile As New Text.StringBuilder
                For X As Integer = 0 To 95
                    Zeile.Append(If(Bild(Y, X) Xor Invers, "#"c, "."c))
                Next
                Console.WriteLine(Zeile.ToString)
            Next
        Loop
    End Sub
End Module
