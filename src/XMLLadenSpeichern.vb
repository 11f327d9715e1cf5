' Saves the tree of sets and their elements to LED.XML in the current working directory, and
' rebuilds such a tree from that file. Speichern walks the two-level TreeView, turning each
' top-level node's Tag into a SetInhalt and each child's Tag into an entry in its list, then
' serializes the whole list. Laden reads the list back, creates a node per set and per element,
' and links each Element to its new node. The Inhalt field is replaced on every call, so nothing
' carries over between calls.
Imports System.Xml.Serialization

Public Class XMLLadenSpeichern

    Private Inhalt As List(Of SetInhalt)
    Private LV As ListView


    Public Sub Speichern(ByVal TV As TreeView)
        Inhalt = New List(Of SetInhalt)

        For Each Knoten_Set As TreeNode In TV.Nodes
            Dim lInhalt As SetInhalt
            lInhalt = New SetInhalt()
            Inhalt.Add(lInhalt)
            ' Tags are read as plain Object, so a top-level Tag must be a TextSet and each child
            ' Tag an Element, or the conversion or serialization fails.
            lInhalt.TextSet = Knoten_Set.Tag
            For Each Knoten As TreeNode In Knoten_Set.Nodes
                lInhalt.Liste.Add(Knoten.Tag)
            Next
        Next

        Dim writer As New System.Xml.Serialization.XmlSerializer(Inhalt.GetType)
        Dim file As System.IO.StreamWriter = Nothing
        Try
            file = New System.IO.StreamWriter("LED.XML")
            writer.Serialize(file, Inhalt)
        Finally
            ' Closing in Finally releases the file even when serialization throws, and the
            ' exception still reaches the caller.
            If file IsNot Nothing Then file.Close()
        End Try
    End Sub

    Public Sub Laden(ByVal TV As TreeView)
        Inhalt = New List(Of SetInhalt)

        Dim reader As New System.Xml.Serialization.XmlSerializer(Inhalt.GetType)
        Dim file As System.IO.FileStream = Nothing
        Try
            ' FileMode.Open throws when LED.XML does not exist, before the tree is touched.
            file = New System.IO.FileStream("LED.XML", IO.FileMode.Open)
            Inhalt = reader.Deserialize(file)
        Finally
            If file IsNot Nothing Then file.Close()
        End Try

        For Each lInhalt In Inhalt
            Dim lknotenSet As New TreeNode
            ' Nodes are appended to what the tree already holds, so loading twice shows each set
            ' twice.
            TV.Nodes.Add(lknotenSet)
            lknotenSet.Tag = lInhalt.TextSet
            lknotenSet.SelectedImageIndex = 0
            lknotenSet.StateImageIndex = 0
            lknotenSet.ImageIndex = 0

            Dim _ElementText As String = ""
            For Each Element As Element In lInhalt.Liste
                Dim lKnoten As New TreeNode(Element.Text)
                lKnoten.Tag = Element
                lknotenSet.Nodes.Add(lKnoten)
                ' Builds the set node's caption, e.g. elements "A" and "B" give "A B " here,
                ' trimmed to "A B" below.
                _ElementText = _ElementText & Element.Text & " "
                Element.Node = lKnoten
                Dim bild As Integer
                ' Image index per element: 0 for a text element, and 1, 2 or 3 for a form of kind
                ' Zeichen, Text or Ganzeszeichen.
                Select Case Element.ElementTyp
                    Case Element.eElementTyp.Form
                        Select Case Element.typForm.Typ
                            Case Element.cForm.FormTyp.Zeichen
                                bild = 1
                            Case Element.cForm.FormTyp.Text
                                bild = 2
                            Case Element.cForm.FormTyp.Ganzeszeichen
                                bild = 3
                        End Select
                    Case Element.eElementTyp.Text
                        bild = 0
                End Select
                Element.Node.SelectedImageIndex = bild
                Element.Node.StateImageIndex = bild
                Element.Node.ImageIndex = bild

            Next
            lknotenSet.Text = _ElementText.Trim
        Next

        TV.ExpandAll()

    End Sub

    <Serializable()> Public Class SetInhalt
        Private pListe As List(Of Element)

        Property TextSet() As TextSet
        Property Name() As String

        ''' <summary>
        ''' Although it is get-only, XmlSerializer fills it on load by adding to the list the
        ''' constructor creates.
        ''' </summary>
        Public ReadOnly Property Liste() As List(Of Element)
            Get
                Return Me.pListe
            End Get
        End Property


        Sub New()
            Me.pListe = New List(Of Element)
            Me.TextSet = Nothing
        End Sub

    End Class

End Class
