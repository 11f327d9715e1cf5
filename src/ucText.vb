''' <summary>
''' Edits a text element's font name, size, bold, italic, underline and X/Y position in one control.
''' Textelement_nach_Editor loads an element's values into the controls, and Editor_nach_Textelement
''' writes them back. Any font, style or position change raises geaendert with this control as
''' sender, so the host can copy the values back and redraw.
''' </summary>
Public Class ucText


    'Text ändert sich oder XY ändert sich
    Event geaendert(ByVal sender As Object)
    Dim FZeichen As New FZeichen


    Sub Textelement_nach_Editor(ByVal TE As Element)


        FLB.Text = TE.typText.Font
        UDFontsize.Value = TE.typText.Fontsize
        CBFett.Checked = TE.typText.Fett
        CBKursiv.Checked = TE.typText.Kursiv
        CBUnterstrichen.Checked = TE.typText.Unterstrichen
        UcXY1.UDX.Value = TE.typText.X
        UcXY1.UDY.Value = TE.typText.Y
    End Sub
    ''' <summary>
    ''' Copies the same seven fields as Textelement_nach_Editor, so a field added to one method must
    ''' be added to the other as well.
    ''' </summary>
    Sub Editor_nach_Textelement(ByVal TE As Element)
        TE.typText.Font = FLB.Text
        TE.typText.Fontsize = UDFontsize.Value
        TE.typText.Fett = CBFett.Checked
        TE.typText.Kursiv = CBKursiv.Checked
        TE.typText.Unterstrichen = CBUnterstrichen.Checked
        TE.typText.X = UcXY1.UDX.Value
        TE.typText.Y = UcXY1.UDY.Value
    End Sub

    Private Sub Schrift_geaendert(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBFett.CheckedChanged, CBKursiv.CheckedChanged, CBUnterstrichen.CheckedChanged, UDFontsize.ValueChanged, FLB.SelectedIndexChanged
        ' Only a font-list change updates the font label; the other controls just raise the event.
        If sender Is FLB Then LFont.Text = "Fontname: " & FLB.Text 'Fontname anzeigen
        RaiseEvent geaendert(Me)
    End Sub

    Private Sub UcXY1_geaendert(ByVal sender As Object) Handles UcXY1.geaendert
        RaiseEvent geaendert(Me)
    End Sub


    Private Sub ucText_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FLB.Refill()
    End Sub

    Private Sub BZeichen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BZeichen.Click
        ' Opens the character window for the main form's TB with the currently selected font name.
        FZeichen.Anzeigen(FMain.TB, FLB.Text)
    End Sub
End Class
