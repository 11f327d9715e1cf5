''' <summary>
''' One test for each job of the program, through FMain and Form1 as a user works them.
''' </summary>
Public Class JobTests
    Inherits Testfall

    ''' <summary>
    ''' OnCreateMainForm and MainForm are not public, so both are reached by reflection. The form
    ''' chosen must be the same instance that the helpers use as the default FMain.
    ''' </summary>
    <Fact> Sub Start_OpensFMainAsMainForm()
        Dim App As New LEDDisplay.My.MyApplication
        Dim Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        GetType(LEDDisplay.My.MyApplication).GetMethod("OnCreateMainForm", Flags).Invoke(App, Nothing)
        Dim MainForm As Object = GetType(LEDDisplay.My.MyApplication).GetProperty("MainForm", Flags).GetValue(App, Nothing)
        Assert.Same(LEDDisplay.My.MyProject.Forms.FMain, MainForm)
    End Sub

    <Fact> Sub TextElement_EditsShowInTreeAndPreview()
        Dim F As FMain = NeuesFMain()
        F.BSet.PerformClick()
        Dim E As Element = NeuesElement(F, F.BText)
        ' TB_TextChanged writes the element's Text and its node caption, and both are checked at
        ' the end.
        F.TB.Text = "II"
        With F.UcText1
            .FLB.SelectedItem = "Liberation Sans"
            .UDFontsize.Value = 12
            .UcXY1.UDX.Value = 0
            .UcXY1.UDY.Value = 0
            ' This is the leftmost lit column with the text at X 0. Moving to X 10 must shift it
            ' by exactly 10, since Zeichnen passes typText.X straight to DrawString.
            Dim Links As Integer = SchwarzePunkte(F.PB.Image).Min(Function(P) P.X)
            .UcXY1.UDX.Value = 10
            Assert.Equal(Links + 10, SchwarzePunkte(F.PB.Image).Min(Function(P) P.X))
            Dim Duenn As Integer = SchwarzePunkte(F.PB.Image).Count
            ' At the same size and place, a bold text lights more pixels than a regular one.
            .CBFett.Checked = True
            Assert.True(SchwarzePunkte(F.PB.Image).Count > Duenn)
            .CBKursiv.Checked = True
            .CBUnterstrichen.Checked = True
        End With
        Assert.Equal("II", E.Node.Text)
        Assert.Equal("Liberation Sans", E.typText.Font)
        Assert.Equal(12, E.typText.Fontsize)
        Assert.Equal(10, E.typText.X)
        Assert.True(E.typText.Fett And E.typText.Kursiv And E.typText.Unterstrichen)
    End Sub

    <Fact> Sub ShapeElements_EditsShowInPreview()
        Dim F As FMain = NeuesFMain()
        F.BSet.PerformClick()
        Dim Linie As Element = NeuesElement(F, F.BForm)
        With F.UcForm1
            .RBLinie.Checked = True
            .UcPos.UDX.Value = 0
            .UcPos.UDY.Value = 0
            .UcGroesse.UDX.Value = 10
            .UcGroesse.UDY.Value = 10
            ' The second shape starts with the editor's current values, a Linie at 0, 0 of size 10
            ' × 10, before they are changed.
            Dim E As Element = NeuesElement(F, F.BForm)
            .RBRechteck.Checked = True
            .CBGefüllt.Checked = True
            .UcPos.UDX.Value = 40
            .UcPos.UDY.Value = 2
            .UcGroesse.UDX.Value = 20
            .UcGroesse.UDY.Value = 10
            Assert.Equal(Element.cForm.FormTyp.Rechteck, E.typForm.Typ)
            ' A filled Rechteck at 40, 2 of size 20 × 10 covers columns 40 to 59 and rows 2 to 11.
            ' So 50, 7 is lit and column 39 is not.
            Assert.True(Schwarz(F.PB.Image, 50, 7))
            Assert.False(Schwarz(F.PB.Image, 39, 7))
            .RBKreis.Checked = True
            .CBGefüllt.Checked = False
            ' As an unfilled Kreis in the same box, only the outline is drawn. The centre 50, 7
            ' goes dark, and 40, 7, the left end of the middle row, lies on the outline.
            Assert.False(Schwarz(F.PB.Image, 50, 7))
            Assert.True(Schwarz(F.PB.Image, 40, 7))
            Assert.Equal(New Integer() {40, 2, 20, 10}, New Integer() {E.typForm.X, E.typForm.Y, E.typForm.dX, E.typForm.dY})
        End With
        ' The line of the first shape is still drawn beside the second.
        Assert.Equal(Element.cForm.FormTyp.Linie, Linie.typForm.Typ)
        ' Zeichnen draws the Linie from 0, 0 to 0 + 10, 0 + 10, so both ends and the midpoint are
        ' lit.
        Assert.True(Schwarz(F.PB.Image, 0, 0) And Schwarz(F.PB.Image, 5, 5) And Schwarz(F.PB.Image, 10, 10))
    End Sub

    <Fact> Sub PositionArrows_StepRepeatAndHoldBounds()
        Dim Halter As New Form
        Dim XY As New ucXY
        Halter.Controls.Add(XY)
        Halter.Show()
        XY.UDX.Value = 0
        XY.UDY.Value = 0
        Dim Maus As New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)
        Ausloesen(XY.BRechts, "OnMouseDown", Maus)
        Ausloesen(XY.BRechts, "OnMouseUp", Maus)
        Ausloesen(XY.BHoch, "OnMouseDown", Maus)
        Ausloesen(XY.BHoch, "OnMouseUp", Maus)
        ' A single press and release moves one step, and "up" lowers Y.
        Assert.Equal(1D, XY.UDX.Value)
        Assert.Equal(-1D, XY.UDY.Value)
        Ausloesen(XY.BRunter, "OnMouseDown", Maus)
        ' Warte keeps pumping messages, so repeats can run while the button is held. One second of
        ' holding must give at least five steps.
        Warte(1000)
        Ausloesen(XY.BRunter, "OnMouseUp", Maus)
        Dim Gehalten As Decimal = XY.UDY.Value
        Assert.True(Gehalten >= 5, Gehalten.ToString)
        ' After release the value must stay put, so repeating ends on mouse up.
        Warte(300)
        Assert.Equal(Gehalten, XY.UDY.Value)
        ' With minX 1 and X already 1, a step left must not go below the bound.
        XY.minX = 1
        Ausloesen(XY.BLinks, "OnMouseDown", Maus)
        Ausloesen(XY.BLinks, "OnMouseUp", Maus)
        Assert.Equal(1D, XY.UDX.Value)
    End Sub

    <Fact> Sub SpecialCharacters_ClickAppendsToTB()
        Dim F As FMain = Haupt()
        F.BSet.PerformClick()
        Dim E As Element = NeuesElement(F, F.BText)
        F.TB.Text = "A"
        ' The timer is started before the click so that it can act while BZeichen's click is
        ' handled. It finds the single open FZeichen, clicks its "%" label and closes it.
        Dim Uhr As New Timer With {.Interval = 300}
        AddHandler Uhr.Tick, Sub()
                                 Uhr.Stop()
                                 Dim Auswahl As FZeichen = Application.OpenForms.OfType(Of FZeichen).Single
                                 Ausloesen(Auswahl.Controls.OfType(Of Label).Single(Function(L) L.Text = "%"), "OnClick", EventArgs.Empty)
                                 Auswahl.Close()
                             End Sub
        Uhr.Start()
        F.UcText1.BZeichen.PerformClick()
        ' The character is appended to TB, and TB_TextChanged carries it into the element and its
        ' node.
        Assert.Equal("A%", F.TB.Text)
        Assert.Equal("A%", E.Text)
        Assert.Equal("A%", E.Node.Text)
    End Sub

    ''' <summary>
    ''' This saves a set holding a size-14 text "A" and a Kreis at X 33. LED.XML lands in the test's
    ''' own folder, which Testfall made current.
    ''' </summary>
    Private Function GespeichertesSet() As FMain
        Dim F As FMain = NeuesFMain()
        F.BSet.PerformClick()
        NeuesElement(F, F.BText)
        F.TB.Text = "A"
        F.UcText1.UDFontsize.Value = 14
        NeuesElement(F, F.BForm)
        F.UcForm1.RBKreis.Checked = True
        F.UcForm1.UcPos.UDX.Value = 33
        F.BSpeichern.PerformClick()
        Return F
    End Function

    <Fact> Sub Save_WritesSetToLEDXML()
        GespeichertesSet()
        Dim XML As New Xml.XmlDocument
        XML.Load("LED.XML")
        ' XmlSerializer names the root after an array of SetInhalt. Each set's elements sit under
        ' Liste in tree order, the text first.
        Dim Elemente As Xml.XmlNodeList = XML.SelectNodes("/ArrayOfSetInhalt/SetInhalt/Liste/Element")
        Assert.Equal(2, Elemente.Count)
        Assert.Equal("A", Elemente(0).SelectSingleNode("Text").InnerText)
        Assert.Equal("14", Elemente(0).SelectSingleNode("typText/Fontsize").InnerText)
        ' Enums are written by name and integers as decimal text.
        Assert.Equal("Kreis", Elemente(1).SelectSingleNode("typForm/Typ").InnerText)
        Assert.Equal("33", Elemente(1).SelectSingleNode("typForm/X").InnerText)
    End Sub

    <Fact> Sub Load_BringsSetBackIntoTree()
        GespeichertesSet()
        ' A fresh FMain with an empty tree loads the file that the other FMain saved in the same
        ' folder.
        Dim F As FMain = NeuesFMain()
        F.BLaden.PerformClick()
        Dim Knoten As TreeNode = F.TV.Nodes.Cast(Of TreeNode).Single
        Assert.IsType(Of TextSet)(Knoten.Tag)
        ' The loaded set's caption is its element texts joined by a space.
        Assert.Equal("A Form", Knoten.Text)
        Dim Text As Element = Knoten.Nodes(0).Tag
        Dim Form As Element = Knoten.Nodes(1).Tag
        ' Node is not serialized, so Laden must set it again to the tree node that holds the
        ' element.
        Assert.Same(Knoten.Nodes(1), Form.Node)
        Assert.Equal(14, Text.typText.Fontsize)
        Assert.Equal(Element.cForm.FormTyp.Kreis, Form.typForm.Typ)
        F.TV.SelectedNode = Form.Node
        Assert.Equal(33D, F.UcForm1.UcPos.UDX.Value)
        Assert.True(F.UcForm1.RBKreis.Checked)
    End Sub

    ''' <summary>
    ''' The two 1 × 1 filled rectangles light exactly one pixel each, at 2, 0 and 34, 15.
    ''' </summary>
    <Fact> Sub SendSet_PacksPictureWithBrightnessToTBIP()
        Dim F As FMain = NeuesFMain()
        F.CBHelligkeit.Text = "2"
        F.BSet.PerformClick()
        For Each Punkt As Point In {New Point(2, 0), New Point(34, 15)}
            NeuesElement(F, F.BForm)
            F.UcForm1.RBRechteck.Checked = True
            F.UcForm1.CBGefüllt.Checked = True
            F.UcForm1.UcPos.UDX.Value = Punkt.X
            F.UcForm1.UcPos.UDY.Value = Punkt.Y
            F.UcForm1.UcGroesse.UDX.Value = 1
            F.UcForm1.UcGroesse.UDY.Value = 1
        Next
        Dim Frame As Byte() = Empfange(Sub() F.BSenden.PerformClick()).Single
        Assert.Equal(201, Frame.Length)
        Assert.Equal(&HA4, Frame(0))
        Assert.Equal(2, Frame(200))
        ' Pixel 2 of a row is bit 2; row 0 of band 0 is byte 52, row 15 of band 1 is byte 33 + 64.
        Assert.Equal(4, Frame(52))
        ' Pixel 34, 15 falls in band 1 (columns 32 to 63) at column 2, so k = 15 × 4 + 2 \ 8 = 60.
        ' Umsetzung(60) = 33, giving byte 33 + 64 = 97, bit 2.
        Assert.Equal(4, Frame(97))
        ' Bytes 1 to 199 add up to only these two 4s, so no other pixel is lit.
        Assert.Equal(8, Frame.Skip(1).Take(199).Sum(Function(B) CInt(B)))
    End Sub

    <Fact> Sub Script_RunsFromFMainAndSends()
        Dim F As FMain = NeuesFMain()
        ' Tokens are split by ";". #Form;R;G;8;0;8;1 adds a filled Rechteck at X 8, Y 0 of size 8
        ' × 1. #Send raises Senden, which FMain sends as a frame.
        F.TBScript.Text = "#IP;127.0.0.1;#Hell;4;#Neu;#Form;R;G;8;0;8;1;#Send"
        Dim Frame As Byte() = Empfange(Sub() F.BScript.PerformClick()).Single
        Assert.Equal("True", F.LScript.Text)
        Assert.Equal(4, Frame(200))
        ' Columns 8 to 15 of row 0 are k = 1 in band 0, and Umsetzung(1) = 56. All eight bits are
        ' set, giving 255.
        Assert.Equal(255, Frame(56))
        F.TBScript.Text = "#Neu;#Unbekannt"
        F.BScript.PerformClick()
        Assert.Equal("False", F.LScript.Text)
    End Sub

    ''' <summary>
    ''' Haupt points TBIP at this machine before Form1 opens. Frames sent by Show and by the font
    ''' choice here reach no listener.
    ''' </summary>
    Private Function Form1Offen() As Form1
        Haupt()
        Dim F As New Form1
        F.Show()
        F.ListBox1.SelectedItem = "Liberation Sans"
        Return F
    End Function

    <Fact> Sub Form1_TextLineListsAndFettSend()
        Haupt()
        Dim F As New Form1
        Assert.Equal(3, Empfange(Sub() F.Show()).Count)
        Assert.Equal(FontFamily.Families.Select(Function(Familie) Familie.Name), F.ListBox1.Items.Cast(Of String))
        Dim Frame As Byte() = Empfange(Sub() F.ListBox1.SelectedItem = "Liberation Sans").Single
        ' Bytes 1 to 192 are the three 64-byte bands of the picture, and choosing a font must
        ' light some of them.
        Assert.True(Frame.Skip(1).Take(192).Any(Function(B) B <> 0))
        ' The text is moved down until its bottom stands on the last row.
        Assert.True(Enumerable.Range(0, 64).Any(Function(X) Schwarz(F.PB.Image, X, 15)))
        ' PB2 is expected to show PB enlarged, with PB's pixel 5, 10 at 20, 40.
        Assert.Equal(Schwarz(F.PB.Image, 5, 10), Schwarz(F.PB2.Image, 20, 40))
        F.TextBox1.Text = "X"
        F.Button1.PerformClick()
        Dim Duenn As Integer = SchwarzePunkte(F.PB.Image).Count
        Frame = Empfange(Sub() F.CBFett.Checked = True).Single
        Assert.True(SchwarzePunkte(F.PB.Image).Count > Duenn)
        Assert.Single(Empfange(Sub() F.LBFontsize.SelectedItem = "20"))
    End Sub

    <Fact> Sub Form1_CounterButtonShowsCountAndSends()
        Dim F As Form1 = Form1Offen()
        ' The first click sends one frame and shows 0, and each further click counts up by one.
        Assert.Single(Empfange(Sub() F.Button5.PerformClick()))
        Assert.Equal("A/B    0", F.TextBox1.Text)
        F.Button5.PerformClick()
        Assert.Equal("A/B    1", F.TextBox1.Text)
    End Sub

    <Fact> Sub Form1_InvertToggles()
        Dim F As Form1 = Form1Offen()
        Dim Frames As List(Of Byte()) = Empfange(Sub()
                                                     F.Button6.PerformClick()
                                                     F.Button6.PerformClick()
                                                 End Sub)
        ' The mode byte alone differs between the two frames, while the pixel bytes and brightness
        ' stay equal.
        Assert.Equal(New Byte() {&HA4, &HA5}, Frames.Select(Function(Frame) Frame(0)))
        Assert.Equal(Frames(0).Skip(1), Frames(1).Skip(1))
    End Sub

    <Fact> Sub Form1_ClockShowsTimeAndSends()
        Dim F As Form1 = Form1Offen()
        ' The clock sends while it runs. The second click stops it, so no frame arrives in the
        ' next 300 ms.
        Dim Frames As List(Of Byte()) = Empfange(Sub()
                                                     F.Button7.PerformClick()
                                                     Warte(500)
                                                     F.Button7.PerformClick()
                                                 End Sub)
        Assert.Matches("^\d\d:\d\d:\d\d$", F.TextBox1.Text)
        Assert.NotEmpty(Frames)
        Assert.Empty(Empfange(Sub() Warte(300)))
    End Sub

    <Fact> Sub Form1_BrightnessGoesToByte200()
        Dim F As Form1 = Form1Offen()
        ' The chosen brightness goes out at once in a single frame, at index 200.
        Assert.Equal(2, Empfange(Sub() F.LBHell.SelectedItem = "2").Single()(200))
    End Sub

End Class
