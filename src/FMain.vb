''' <summary>
''' The editor: a tree of sets and their elements, an editor for the selected element, the 96×16
''' preview of its set, sending to the panel and a script box for the Interpreter.
''' </summary>
Public Class FMain
    Dim BM As New Bitmap(96, 16)
    Dim WithEvents Interpreter As Interpreter
    Dim XML As New XMLLadenSpeichern
    ' True while an element is loaded into its editor, whose change events must not write back.
    Dim Lade As Boolean

    Public Sub New()
        InitializeComponent()
        Interpreter = New Interpreter(PB, BM, Color.Black, TBIP, CBHelligkeit)
    End Sub

    Private ReadOnly Property Aktuell() As Element
        Get
            If TV.SelectedNode Is Nothing Then Return Nothing
            Return TryCast(TV.SelectedNode.Tag, Element)
        End Get
    End Property

    ' The selected set, or the set of the selected element.
    Private ReadOnly Property SetKnoten() As TreeNode
        Get
            Dim Knoten As TreeNode = TV.SelectedNode
            If Knoten IsNot Nothing AndAlso Knoten.Parent IsNot Nothing Then Knoten = Knoten.Parent
            Return Knoten
        End Get
    End Property

    Private Sub Set_Zeichnen()
        Interpreter.Elemente.Clear()
        If SetKnoten IsNot Nothing Then
            For Each Knoten As TreeNode In SetKnoten.Nodes
                Interpreter.Elemente.Add(Knoten.Tag)
            Next
        End If
        Interpreter.Zeichnen()
    End Sub

    Private Sub BSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSet.Click
        Dim Knoten As New TreeNode("Set")
        Knoten.Tag = New TextSet
        TV.Nodes.Add(Knoten)
        TV.SelectedNode = Knoten
    End Sub

    ''' <summary>
    ''' Adds a text or a shape to the selected set. It starts with the values in its editor.
    ''' </summary>
    Private Sub BText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BText.Click, BForm.Click
        Dim Knoten As TreeNode = SetKnoten
        If Knoten Is Nothing Then Return
        Dim Neu As New Element
        If sender Is BText Then
            Neu.ElementTyp = Element.eElementTyp.Text
            Neu.Text = "Text"
            UcText1.Editor_nach_Textelement(Neu)
        Else
            Neu.ElementTyp = Element.eElementTyp.Form
            Neu.Text = "Form"
            UcForm1.Editor_nach_Textelement(Neu)
        End If
        Neu.Node = New TreeNode(Neu.Text)
        Neu.Node.Tag = Neu
        Knoten.Nodes.Add(Neu.Node)
        TV.SelectedNode = Neu.Node
    End Sub

    Private Sub BLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLoeschen.Click
        Dim Knoten As TreeNode = TV.SelectedNode
        If Knoten Is Nothing Then Return
        ' An element's set stays selected and is drawn without it.
        TV.SelectedNode = Knoten.Parent
        Knoten.Remove()
        Set_Zeichnen()
    End Sub

    Private Sub BSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSpeichern.Click
        XML.Speichern(TV)
    End Sub

    Private Sub BLaden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BLaden.Click
        XML.Laden(TV)
    End Sub

    Private Sub TV_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV.AfterSelect
        Dim El As Element = Aktuell
        Lade = True
        UcText1.Visible = El IsNot Nothing AndAlso El.ElementTyp = Element.eElementTyp.Text
        UcForm1.Visible = El IsNot Nothing AndAlso El.ElementTyp = Element.eElementTyp.Form
        If El IsNot Nothing Then
            TB.Text = El.Text
            If El.ElementTyp = Element.eElementTyp.Text Then UcText1.Textelement_nach_Editor(El) Else UcForm1.Textelement_nach_Editor(El)
        End If
        Lade = False
        Set_Zeichnen()
    End Sub

    Private Sub TB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB.TextChanged
        If Lade OrElse Aktuell Is Nothing Then Return
        Aktuell.Text = TB.Text
        Aktuell.Node.Text = TB.Text
        Set_Zeichnen()
    End Sub

    Private Sub Editor_geaendert(ByVal sender As Object) Handles UcText1.geaendert, UcForm1.geaendert
        If Lade OrElse Aktuell Is Nothing Then Return
        If Aktuell.ElementTyp = Element.eElementTyp.Text Then UcText1.Editor_nach_Textelement(Aktuell) Else UcForm1.Editor_nach_Textelement(Aktuell)
        Set_Zeichnen()
    End Sub

    Private Sub BScript_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BScript.Click
        LScript.Text = Interpreter.Interpretiere(TBScript.Text).ToString
    End Sub

    Private Sub BSenden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BSenden.Click
        Set_Zeichnen()
        Interpreter_Senden(Interpreter)
    End Sub

    ''' <summary>
    ''' Sends the bitmap as one normal frame through Form1's packing, to TBIP with the brightness
    ''' in CBHelligkeit.
    ''' </summary>
    Private Sub Interpreter_Senden(ByVal sender As Object) Handles Interpreter.Senden
        Form1.Copy(BM)
        Form1.Send_UDP(False, CBHelligkeit.Text, TBIP.Text)
    End Sub

    Private Sub BForm1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BForm1.Click
        Form1.Show()
    End Sub
End Class
