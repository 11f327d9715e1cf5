''' <summary>
''' User control for picking an X/Y pair with two up-down fields and four arrow buttons, exposing
''' the ranges and labels as properties. Any change of either value, typed or caused by a button,
''' raises geaendert. Pressing an arrow steps once immediately and then keeps stepping through
''' Timer1, faster the longer it is held, until the button is released.
''' </summary>
Public Class ucXY

    Public Event geaendert(ByVal sender As Object)

    Property minX() As Integer
        Get
            minX = UDX.Minimum
        End Get
        Set(ByVal value As Integer)
            UDX.Minimum = value
        End Set
    End Property
    Property maxX() As Integer
        Get
            maxX = UDX.Maximum
        End Get
        Set(ByVal value As Integer)
            UDX.Maximum = value
        End Set
    End Property

    Property minY() As Integer
        Get
            minY = UDY.Minimum
        End Get
        Set(ByVal value As Integer)
            UDY.Minimum = value
        End Set
    End Property
    Property maxY() As Integer
        Get
            maxY = UDY.Maximum
        End Get
        Set(ByVal value As Integer)
            UDY.Maximum = value
        End Set
    End Property

    Property XLabel() As String
        Get
            XLabel = LabelX.Text
        End Get
        Set(ByVal value As String)
            LabelX.Text = value
        End Set
    End Property

    Property YLabel() As String
        Get
            YLabel = LabelY.Text
        End Get
        Set(ByVal value As String)
            LabelY.Text = value
        End Set
    End Property

    Private Sub BHoch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BHoch.Click, BRechts.Click, BRunter.Click, BLinks.Click

    End Sub

    Private Sub UDX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UDX.ValueChanged, UDY.ValueChanged
        RaiseEvent geaendert(Me)
    End Sub

    Private Sub BHoch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BHoch.KeyDown

    End Sub

    Private TastenSender As Object
    Private Sub BHoch_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BHoch.MouseDown, BRechts.MouseDown, BRunter.MouseDown, BLinks.MouseDown
        ' The pressed button is remembered so that later timer ticks know which direction to step.
        TastenSender = sender
        Tasten_Auswerten()
        ' The interval is reset to 500 on every press, so each hold starts slowly again.
        Timer1.Interval = 500
        Timer1.Enabled = True
    End Sub

    Private Sub Tasten_Auswerten()
        ' Up lowers Y and down raises it, so Y grows downwards as on screen. Each step is skipped
        ' at the range limit, so Value stays between Minimum and Maximum.
        If TastenSender Is BHoch Then
            If UDY.Value > UDY.Minimum Then UDY.Value -= 1
        End If
        If TastenSender Is BRunter Then
            If UDY.Value < UDY.Maximum Then UDY.Value += 1
        End If
        If TastenSender Is BLinks Then
            If UDX.Value > UDX.Minimum Then UDX.Value -= 1
        End If
        If TastenSender Is BRechts Then
            If UDX.Value < UDX.Maximum Then UDX.Value += 1
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Each tick shortens the interval for the next one. While a button is held, steps come at
        ' 0, 500, 700 and 800 ms, then every 50 ms, because 50 matches no case and is kept.
        Select Case Timer1.Interval
            Case 500 : Timer1.Interval = 200
            Case 200 : Timer1.Interval = 100
            Case 100 : Timer1.Interval = 50
        End Select
        Tasten_Auswerten()
    End Sub

    Private Sub BHoch_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BHoch.MouseUp, BRechts.MouseUp, BRunter.MouseUp, BLinks.MouseUp
        ' Releasing any of the four buttons clears the sender and stops the timer, which ends the
        ' repeat.
        TastenSender = Nothing
        Timer1.Enabled = False
    End Sub
End Class
