''' <summary>
''' Edits the shape settings of an Element: one method loads shape type, fill flag, position and
''' size into radio buttons, a checkbox and two XY controls, the other writes them back. Any change
''' in these inputs is re-raised as geaendert with this control as sender.
''' </summary>
Public Class ucForm

    Public Event geaendert(ByVal sender As Object)

    Public Sub Textelement_nach_Editor(ByVal TE As Element)
        ' A type matching none of the three cases leaves the previous radio selection unchanged.
        Select Case TE.typForm.Typ
            Case Element.cForm.FormTyp.Kreis
                RBKreis.Checked = True
            Case Element.cForm.FormTyp.Linie
                RBLinie.Checked = True
            Case Element.cForm.FormTyp.Rechteck
                RBRechteck.Checked = True
        End Select
        CBGefüllt.Checked = TE.typForm.gefuellt
        UcPos.UDX.Value = TE.typForm.X
        UcPos.UDY.Value = TE.typForm.Y
        UcGroesse.UDX.Value = TE.typForm.dX
        UcGroesse.UDY.Value = TE.typForm.dY
    End Sub
    Public Sub Editor_nach_Textelement(ByVal TE As Element)
        TE.typForm.gefuellt = CBGefüllt.Checked
        ' CInt rounds to the nearest integer, halves to even, so 2.5 becomes 2.
        TE.typForm.X = CInt(UcPos.UDX.Value)
        TE.typForm.Y = CInt(UcPos.UDY.Value)
        TE.typForm.dX = CInt(UcGroesse.UDX.Value)
        TE.typForm.dY = CInt(UcGroesse.UDY.Value)
        ' If no button is checked, Typ keeps its old value.
        If RBKreis.Checked = True Then TE.typForm.Typ = Element.cForm.FormTyp.Kreis
        If RBRechteck.Checked = True Then TE.typForm.Typ = Element.cForm.FormTyp.Rechteck
        If RBLinie.Checked = True Then TE.typForm.Typ = Element.cForm.FormTyp.Linie
    End Sub

    Private Sub UcXY_geaendert(ByVal sender As Object) Handles UcPos.geaendert, UcGroesse.geaendert
        RaiseEvent geaendert(Me)
    End Sub


    Private Sub RBRechteck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBKreis.CheckedChanged, RBRechteck.CheckedChanged, RBLinie.CheckedChanged, CBGefüllt.CheckedChanged
        RaiseEvent geaendert(Me)
    End Sub


End Class
