''' <summary>
''' Turns a semicolon-separated command string into a list of text and shape elements, writes
''' settings into a text box and a combo box, and renders the elements into a shared bitmap.
''' Interpretiere reads the tokens as a state machine: a token starting with "#" selects a command,
''' and the tokens after it fill that command's fields in a fixed order. Elements build up across
''' calls until a "#Neu" command clears them. "#Send" calls Zeichnen and then raises Senden, so
''' listeners see the freshly drawn bitmap.
''' </summary>
Public Class Interpreter
    ''' <summary>
    ''' This list is public and is kept between Interpretiere calls. Elements are drawn in list
    ''' order onto one surface, so later elements paint over earlier ones.
    ''' </summary>
    Public Elemente As New List(Of Element)
    Private PB As PictureBox
    Private ZColor As Color
    Private Font As String
    Private BM As Bitmap
    Private TBIP As TextBox
    Private CBHelligkeit As ComboBox
    ''' <summary>
    ''' Only the "#Send" command raises this event, after the bitmap has been redrawn. The sender is
    ''' this interpreter.
    ''' </summary>
    Public Event Senden(ByVal sender As Object)


    ''' <summary>
    ''' Stores references only. The bitmap is drawn into in place, and the text box and combo box
    ''' are later written by the "#IP" and "#Hell" commands.
    ''' </summary>
    Public Sub New(ByVal PB As PictureBox, _
                   ByVal BM As Bitmap, _
                   ByVal ZColor As Color, _
                   ByVal TBIP As TextBox, _
                   ByVal CBHelligkeit As ComboBox)
        Me.PB = PB
        Me.ZColor = ZColor
        Me.BM = BM
        Me.TBIP = TBIP
        Me.CBHelligkeit = CBHelligkeit
    End Sub

    ''' <summary>
    ''' Repaints the whole bitmap from scratch: a white background first, then every element in list
    ''' order, all in the one colour given to the constructor.
    ''' </summary>
    Public Sub Zeichnen()
        PB.Image = BM
        Dim Grafik As Graphics = Graphics.FromImage(BM)
        Grafik.FillRectangle(Brushes.White, 0, 0, BM.Width, BM.Height)
        ' Single-bit grid-fitted rendering draws text without anti-aliasing, so each text pixel is
        ' either fully coloured or left white.
        Grafik.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
        For Each Element As Element In Elemente
            Element.Zeichnen(Grafik, ZColor)
        Next
        Grafik.Dispose()
    End Sub

    ''' <summary>
    ''' Each multi-field command has consecutive states, so the shared increment at the end of the
    ''' loop moves to the next field. Text fields start at 1, shape fields at 20 and the
    ''' single-value commands at 30.
    ''' </summary>
    Enum eState
        Top
        TFont
        TFontsize
        TX
        TY
        TFett
        TKursiv
        TUnterstrichen
        TText
        FTyp = 20
        FGef
        FX
        FY
        FdX
        FdY
        IP = 30
        Hell
        DX
        DY
    End Enum


    ''' <summary>
    ''' Returns False if any token is blank, unknown or not a valid integer where one is expected,
    ''' or if an exception occurs. Parsing continues past bad tokens, so the valid parts of the
    ''' string still take effect. Example: "#Neu;" splits into "#Neu" and an empty token, so the
    ''' list is cleared but the result is False.
    ''' </summary>
    Public Function Interpretiere(ByVal s As String) As Boolean
        Dim ok As Boolean = True
        Try
            Dim Strings() As String = s.Split(";".ToCharArray)
            Dim i As Integer = 0
            Dim n As Integer = Strings.GetLength(0)
            Dim res As String = ""
            Dim zustand As eState = eState.Top
            Dim E As Element = Nothing
            Dim n1 As Integer
            While (i < n)
                res = Strings(i)
                i += 1

                If res.Trim = "" Then ok = False

                ' A token beginning with "#" is read as a command even in the middle of an
                ' element. An unfinished element is then dropped, because an element is added to
                ' the list only when its last field is read.
                If res.StartsWith("#") Then zustand = eState.Top

                Select Case zustand
                    Case eState.Top
                        Select Case res
                            Case "#Neu"
                                Elemente.Clear()
                            Case "#Text"
                                zustand = eState.TFont
                                E = New Element
                                E.ElementTyp = Element.eElementTyp.Text
                            Case "#Form"
                                zustand = eState.FTyp
                                E = New Element
                                E.ElementTyp = Element.eElementTyp.Form
                            Case "#IP"
                                zustand = eState.IP
                            Case "#Hell"
                                zustand = eState.Hell
                            Case "#Send"
                                Zeichnen()
                                RaiseEvent Senden(Me)
                            Case "#DX"
                                zustand = eState.DX
                            Case "#DY"
                                zustand = eState.DY
                            Case Else
                                ok = False
                        End Select
                        ' Skips the increment at the end of the loop, so the state the command
                        ' chose is the one used for the next token.
                        Continue While

                    ' The text fields come in this order: font name, size, X, Y, the bold, italic
                    ' and underline flags, and then the text itself.
                    Case eState.TFont
                        E.typText.Font = res
                    Case eState.TFontsize
                        If Int32.TryParse(res, n1) Then
                            E.typText.Fontsize = n1
                        Else
                            ok = False
                        End If
                    Case eState.TX
                        If Int32.TryParse(res, n1) Then
                            E.typText.X = n1
                        Else
                            ok = False
                        End If
                    Case eState.TY
                        If Int32.TryParse(res, n1) Then
                            E.typText.Y = n1
                        Else
                            ok = False
                        End If
                    Case eState.TFett
                        ' Each flag is true only for its exact letter ("F", "K" or "U"); any other
                        ' non-blank token sets it to false.
                        E.typText.Fett = res = "F"
                    Case eState.TKursiv
                        E.typText.Kursiv = res = "K"
                    Case eState.TUnterstrichen
                        E.typText.Unterstrichen = res = "U"
                    Case eState.TText
                        E.Text = res
                        Elemente.Add(E)
                        zustand = eState.Top

                    ' The shape fields come in this order: the type letter L, K or R, the filled
                    ' flag "G", then X, Y, dX and dY. For example, "#Form;R;G;10;20;30;40" adds a
                    ' filled Rechteck at 10,20 with dX 30 and dY 40.
                    Case eState.FTyp
                        Select Case res
                            Case "L"
                                E.typForm.Typ = Element.cForm.FormTyp.Linie
                            Case "K"
                                E.typForm.Typ = Element.cForm.FormTyp.Kreis
                            Case "R"
                                E.typForm.Typ = Element.cForm.FormTyp.Rechteck
                            Case Else
                                ok = False
                        End Select
                    Case eState.FGef
                        E.typForm.gefuellt = res = "G"
                    Case eState.FX
                        If Int32.TryParse(res, n1) Then
                            E.typForm.X = n1
                        Else
                            ok = False
                        End If
                    Case eState.FY
                        If Int32.TryParse(res, n1) Then
                            E.typForm.Y = n1
                        Else
                            ok = False
                        End If
                    Case eState.FdX
                        If Int32.TryParse(res, n1) Then
                            E.typForm.dX = n1
                        Else
                            ok = False
                        End If
                    Case eState.FdY
                        If Int32.TryParse(res, n1) Then
                            E.typForm.dY = n1
                        Else
                            ok = False
                        End If
                        ' The shape is added even when dY fails to parse; only the result flag
                        ' records the error.
                        Elemente.Add(E)
                        zustand = eState.Top

                    Case eState.IP
                        TBIP.Text = res
                        zustand = eState.Top
                    Case eState.Hell
                        CBHelligkeit.Text = res
                        zustand = eState.Top

                    ' Shifts every element already in the list by the given amount, both shapes
                    ' and texts. Elements defined later in the same string are not moved.
                    Case eState.DX
                        If Int32.TryParse(res, n1) Then
                            For Each el As Element In Elemente
                                If el.ElementTyp = Element.eElementTyp.Form Then
                                    el.typForm.X += n1
                                Else
                                    el.typText.X += n1
                                End If
                            Next
                        Else
                            ok = False
                        End If
                        zustand = eState.Top

                    Case eState.DY
                        If Int32.TryParse(res, n1) Then
                            For Each el As Element In Elemente
                                If el.ElementTyp = Element.eElementTyp.Form Then
                                    el.typForm.Y += n1
                                Else
                                    el.typText.Y += n1
                                End If
                            Next
                        Else
                            ok = False
                        End If
                        zustand = eState.Top
                End Select
                ' Moves to the next field of the current command.
                zustand += 1
            End While
        Catch ex As Exception
            ' An exception ends parsing early, and any elements or settings changed before it stay
            ' changed.
            ok = False
        End Try

        Return ok
    End Function

End Class
