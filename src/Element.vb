''' <summary>
''' One element of a set: a text or a shape. Both parts exist on every element, and ElementTyp
''' says which one counts. Written to LED.XML by XMLLadenSpeichern, except Node.
''' </summary>
Public Class Element

    Enum eElementTyp
        Text
        Form
    End Enum

    Public ElementTyp As eElementTyp
    Public Text As String
    Public typText As New cText
    Public typForm As New cForm
    ' The node that shows this element in FMain's tree.
    <Xml.Serialization.XmlIgnore()> Public Node As TreeNode

    Public Class cText
        Public Font As String
        Public Fontsize As Integer
        Public X As Integer
        Public Y As Integer
        Public Fett As Boolean
        Public Kursiv As Boolean
        Public Unterstrichen As Boolean
    End Class

    Public Class cForm
        Enum FormTyp
            Linie
            Kreis
            Rechteck
            Zeichen
            Text
            Ganzeszeichen
        End Enum

        Public Typ As FormTyp
        Public gefuellt As Boolean
        Public X As Integer
        Public Y As Integer
        Public dX As Integer
        Public dY As Integer
    End Class

    ''' <summary>
    ''' Draws a text at X, Y in its font, size and style; a Rechteck or Kreis in the box X, Y, dX,
    ''' dY, filled when gefuellt; a Linie from X, Y to X + dX, Y + dY.
    ''' </summary>
    Public Sub Zeichnen(ByVal Grafik As Graphics, ByVal ZColor As Color)
        Dim Pinsel As New SolidBrush(ZColor)
        Dim Stift As New Pen(ZColor)
        If ElementTyp = eElementTyp.Text Then
            Dim Stil As FontStyle = FontStyle.Regular
            If typText.Fett Then Stil = Stil Or FontStyle.Bold
            If typText.Kursiv Then Stil = Stil Or FontStyle.Italic
            If typText.Unterstrichen Then Stil = Stil Or FontStyle.Underline
            Dim Schrift As New Font(typText.Font, typText.Fontsize, Stil)
            Grafik.DrawString(Text, Schrift, Pinsel, typText.X, typText.Y)
            Schrift.Dispose()
        Else
            With typForm
                Select Case .Typ
                    Case cForm.FormTyp.Rechteck
                        If .gefuellt Then Grafik.FillRectangle(Pinsel, .X, .Y, .dX, .dY) Else Grafik.DrawRectangle(Stift, .X, .Y, .dX, .dY)
                    Case cForm.FormTyp.Kreis
                        If .gefuellt Then Grafik.FillEllipse(Pinsel, .X, .Y, .dX, .dY) Else Grafik.DrawEllipse(Stift, .X, .Y, .dX, .dY)
                    Case cForm.FormTyp.Linie
                        Grafik.DrawLine(Stift, .X, .Y, .X + .dX, .Y + .dY)
                End Select
            End With
        End If
        Pinsel.Dispose()
        Stift.Dispose()
    End Sub

End Class
