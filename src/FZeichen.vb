''' <summary>
''' Shows a modal character picker: a grid of labels for character codes 32 to 255, each drawn in
''' the font passed to Anzeigen, where every click on a label appends its character to the text box
''' also passed to Anzeigen. The grid is built once in the constructor, and Anzeigen only swaps the
''' labels' font while the dialog is open. A label stays highlighted while the mouse button is held
''' on it.
''' </summary>
Public Class FZeichen
    Dim Labels As New List(Of Label)
    Dim TB As TextBox
    ''' <summary>
    ''' Blocks until the dialog closes. TB must be set here before the dialog opens, because
    ''' Label_Click appends to it.
    ''' </summary>
    Public Sub Anzeigen(ByVal TextBox As TextBox, ByVal Font As String)
        Me.TB = TextBox
        ' The size 14 is in points, the default unit of this Font constructor.
        Dim f As New System.Drawing.Font(Font, 14)
        For Each l As Label In Labels
            l.Font = f
        Next
        Me.ShowDialog()
        ' The labels go back to the form's font, so the next call sets its own and this one can go.
        For Each l As Label In Labels
            l.Font = Nothing
        Next
        ' The font is disposed only after every label has stopped using it.
        f.Dispose()
    End Sub

    Private Sub Init_Labels()
        Dim x As Integer = 1
        Dim y As Integer = 1
        ' Makes 224 labels, 20 per row: x runs from 1 to 20 and then wraps, so the grid starts one
        ' 25-pixel cell in from the left and top edges.
        For i As Integer = 32 To 255

            Dim neu As New Label
            neu.Text = Chr(i)
            neu.BackColor = Color.White
            neu.TextAlign = ContentAlignment.MiddleCenter
            neu.Location = New Point(x * 25, y * 25)
            neu.Width = 25
            neu.Height = 25
            neu.BorderStyle = BorderStyle.FixedSingle
            neu.AutoSize = False
            AddHandler neu.MouseUp, AddressOf Label_MouseUp
            AddHandler neu.MouseDown, AddressOf Label_MouseDown
            AddHandler neu.Click, AddressOf Label_Click

            Me.Controls.Add(neu)
            Labels.Add(neu)

            x += 1
            If x = 21 Then
                x = 1
                y += 1
            End If

        Next

        Me.Width = 550
        ' After the loop y is 12 (11 full rows plus 4 labels in the twelfth), so the height is (12
        ' + 3) * 25 = 375 pixels, which leaves room below the last row for the margin and the
        ' window frame.
        Me.Height = (y + 3) * 25
    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Init_Labels()

    End Sub
    Private Sub Label_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim l As Label = sender
        l.BackColor = SystemColors.Highlight
    End Sub
    Private Sub Label_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim l As Label = sender
        l.BackColor = Color.White
    End Sub
    Private Sub Label_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim l As Label = sender
        ' Appends rather than replaces, so repeated clicks build up a string.
        TB.Text &= l.Text
    End Sub
End Class
