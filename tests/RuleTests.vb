''' <summary>
''' The rules and error paths that the jobs rest on.
''' </summary>
Public Class RuleTests
    Inherits Testfall

    ''' <summary>
    ''' #IP and #Hell write into the given text box and combo box.
    ''' </summary>
    Private Function NeuerInterpreter(ByVal TBIP As TextBox, ByVal CBHelligkeit As ComboBox) As Interpreter
        Return New Interpreter(New PictureBox, New Bitmap(96, 16), Color.Black, TBIP, CBHelligkeit)
    End Function

    <Fact> Sub Interpretiere_FalseOnEmptyUnknownOrNonNumericToken_GoesOn()
        Dim I As Interpreter = NeuerInterpreter(New TextBox, New ComboBox)
        Assert.True(I.Interpretiere("#Neu"))
        ' A trailing ";" yields an empty token, which makes the result False.
        Assert.False(I.Interpretiere("#Neu;"))
        Assert.False(I.Interpretiere("#Senden"))
        ' The fields are font, size, X, Y, three style flags and the text. The size "x" is not
        ' numeric, so the result is False, but the text is still added with size 0.
        Assert.False(I.Interpretiere("#Text;Liberation Sans;x;1;2;F;-;U;T"))
        Dim T As Element = I.Elemente.Single
        Assert.Equal(New Integer() {0, 1, 2}, New Integer() {T.typText.Fontsize, T.typText.X, T.typText.Y})
        Assert.Equal(New Boolean() {True, False, True}, New Boolean() {T.typText.Fett, T.typText.Kursiv, T.typText.Unterstrichen})
        Assert.Equal("T", T.Text)
        ' An unknown type and a non-numeric dY still add the shape.
        Assert.False(I.Interpretiere("#Form;Z;G;1;2;3;x"))
        ' G fills the shape, and X, Y, dX and dY follow in that order.
        Assert.True(I.Elemente(1).typForm.gefuellt)
        Assert.Equal(3, I.Elemente(1).typForm.dX)
        ' A non-numeric shift fails and moves nothing.
        Assert.False(I.Interpretiere("#DX;a"))
        Assert.Equal(1, I.Elemente(1).typForm.X)
    End Sub

    <Fact> Sub Interpretiere_ShiftsOnlyElementsAddedSoFar_SetsIPAndBrightness()
        Dim TBIP As New TextBox
        Dim CBHelligkeit As New ComboBox
        Dim I As Interpreter = NeuerInterpreter(TBIP, CBHelligkeit)
        ' #DX;5 moves the text from X 1 to X 6, but not the shape added after it. #DY;-1 then
        ' moves both from Y 2 to Y 1.
        Assert.True(I.Interpretiere("#Neu;#Text;Liberation Sans;10;1;2;-;-;-;A;#DX;5;#Form;R;G;1;2;3;4;#DY;-1;#IP;127.0.0.1;#Hell;3"))
        Assert.Equal(New Integer() {6, 1}, New Integer() {I.Elemente(0).typText.X, I.Elemente(0).typText.Y})
        Assert.Equal(New Integer() {1, 1}, New Integer() {I.Elemente(1).typForm.X, I.Elemente(1).typForm.Y})
        Assert.Equal("127.0.0.1", TBIP.Text)
        Assert.Equal("3", CBHelligkeit.Text)
        Assert.True(I.Interpretiere("#Neu"))
        Assert.Empty(I.Elemente)
    End Sub

    ''' <summary>
    ''' Without the Lade guard, editor changes during loading would copy a half-loaded editor into
    ''' the newly selected element. The elements differ in every field, so any mix would show.
    ''' </summary>
    <Fact> Sub SelectingElement_LoadsEditorWithoutChangingElements()
        Dim F As FMain = NeuesFMain()
        F.BSet.PerformClick()
        Dim A As Element = NeuesElement(F, F.BText)
        F.UcText1.FLB.SelectedItem = "Liberation Serif"
        F.UcText1.UDFontsize.Value = 20
        F.UcText1.CBFett.Checked = True
        F.UcText1.UcXY1.UDX.Value = 3
        Dim B As Element = NeuesElement(F, F.BText)
        F.UcText1.FLB.SelectedItem = "Liberation Mono"
        F.UcText1.UDFontsize.Value = 8
        F.UcText1.CBFett.Checked = False
        F.UcText1.UcXY1.UDX.Value = 50
        Dim K As Element = NeuesElement(F, F.BForm)
        F.UcForm1.RBKreis.Checked = True
        Dim R As Element = NeuesElement(F, F.BForm)
        F.UcForm1.RBRechteck.Checked = True
        F.TV.SelectedNode = A.Node
        Assert.Equal(20D, F.UcText1.UDFontsize.Value)
        F.TV.SelectedNode = K.Node
        Assert.True(F.UcForm1.RBKreis.Checked)
        Assert.Equal("Liberation Serif 20 True 3", String.Join(" ", A.typText.Font, A.typText.Fontsize, A.typText.Fett, A.typText.X))
        Assert.Equal("Liberation Mono 8 False 50", String.Join(" ", B.typText.Font, B.typText.Fontsize, B.typText.Fett, B.typText.X))
        Assert.Equal(Element.cForm.FormTyp.Kreis, K.typForm.Typ)
        Assert.Equal(Element.cForm.FormTyp.Rechteck, R.typForm.Typ)
    End Sub

    <Fact> Sub Delete_RemovesSelectedElementFromTreeAndPreview()
        Dim F As FMain = NeuesFMain()
        F.BSet.PerformClick()
        NeuesElement(F, F.BText)
        F.UcText1.UcXY1.UDX.Value = 0
        Dim Form As Element = NeuesElement(F, F.BForm)
        F.UcForm1.RBRechteck.Checked = True
        F.UcForm1.CBGefüllt.Checked = True
        F.UcForm1.UcPos.UDX.Value = 80
        ' The filled rectangle at X 80 covers 82, 8, and the text at X 0 stays after it is
        ' deleted.
        Assert.True(Schwarz(F.PB.Image, 82, 8))
        F.BLoeschen.PerformClick()
        Assert.Equal(1, F.TV.Nodes(0).Nodes.Count)
        Assert.False(Schwarz(F.PB.Image, 82, 8))
        Assert.NotEmpty(SchwarzePunkte(F.PB.Image))
    End Sub

    <Fact> Sub Laden_AppendsToTree_CaptionsEmptySetEmpty_MissingFileThrows()
        Dim XML As New XMLLadenSpeichern
        Dim TV As New TreeView
        ' The test's fresh folder has no LED.XML, so Laden throws.
        Assert.Throws(Of IO.FileNotFoundException)(Sub() XML.Laden(TV))
        TV.Nodes.Add(New TreeNode("Set") With {.Tag = New TextSet})
        XML.Speichern(TV)
        XML.Laden(TV)
        ' Laden appends to the tree. The reloaded set has no elements, so its caption is empty.
        Assert.Equal(New String() {"Set", ""}, TV.Nodes.Cast(Of TreeNode).Select(Function(K) K.Text))
    End Sub

    <Fact> Sub FontListBox_ListsThisMachinesFontsEachDrawnInItsOwnFont()
        Dim FLB As FontListBox = NeuesFMain().UcText1.FLB
        Assert.Equal(FontFamily.Families.Select(Function(Familie) Familie.Name), FLB.Items.Cast(Of String))
        For i As Integer = 0 To FLB.Items.Count - 1
            Dim Schrift As New Font(FLB.Items(i).ToString, FLB.FontSize)
            ' OnMeasureItem gives each row its font's height rounded up plus 2, so no row may be
            ' lower than its font.
            Assert.True(FLB.GetItemHeight(i) >= Schrift.Height, FLB.Items(i).ToString)
        Next
        Dim Bild As New Bitmap(200, 30)
        Dim Grafik As Graphics = Graphics.FromImage(Bild)
        Grafik.Clear(Color.White)
        ' Item 0 is drawn in black on white through the protected OnDrawItem, and at least one
        ' pixel must come out pure black.
        Ausloesen(FLB, "OnDrawItem", New DrawItemEventArgs(Grafik, FLB.Font, New Rectangle(0, 0, 200, 30), 0, DrawItemState.None, Color.Black, Color.White))
        Grafik.Dispose()
        Assert.NotEmpty(SchwarzePunkte(Bild))
    End Sub

End Class
