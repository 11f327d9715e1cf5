''' <summary>
''' A list of font names, each drawn in its own font at FontSize.
''' </summary>
Public Class FontListBox
    Inherits ListBox

    Property FontSize() As Single = 10

    ''' <summary>
    ''' Replaces the items with the font families installed on this machine.
    ''' </summary>
    Public Sub Refill()
        Items.Clear()
        For Each Familie As FontFamily In FontFamily.Families
            Items.Add(Familie.Name)
        Next
    End Sub

    Private Function Schrift(ByVal Index As Integer) As Font
        Return New Font(Items(Index).ToString, FontSize)
    End Function

    Protected Overrides Sub OnMeasureItem(ByVal e As MeasureItemEventArgs)
        Dim F As Font = Schrift(e.Index)
        e.ItemHeight = CInt(Math.Ceiling(F.GetHeight(e.Graphics))) + 2
        F.Dispose()
        MyBase.OnMeasureItem(e)
    End Sub

    Protected Overrides Sub OnDrawItem(ByVal e As DrawItemEventArgs)
        e.DrawBackground()
        If e.Index >= 0 Then
            Dim F As Font = Schrift(e.Index)
            Dim Pinsel As New SolidBrush(e.ForeColor)
            e.Graphics.DrawString(Items(e.Index).ToString, F, Pinsel, e.Bounds.X, e.Bounds.Y + 1)
            Pinsel.Dispose()
            F.Dispose()
        End If
        e.DrawFocusRectangle()
        MyBase.OnDrawItem(e)
    End Sub

End Class
