<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucForm
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GBTyp = New System.Windows.Forms.GroupBox()
        Me.RBLinie = New System.Windows.Forms.RadioButton()
        Me.RBRechteck = New System.Windows.Forms.RadioButton()
        Me.RBKreis = New System.Windows.Forms.RadioButton()
        Me.CBGefüllt = New System.Windows.Forms.CheckBox()
        Me.UcGroesse = New LEDDisplay.ucXY()
        Me.UcPos = New LEDDisplay.ucXY()
        Me.GBTyp.SuspendLayout()
        Me.SuspendLayout()
        '
        'GBTyp
        '
        Me.GBTyp.Controls.Add(Me.RBLinie)
        Me.GBTyp.Controls.Add(Me.RBRechteck)
        Me.GBTyp.Controls.Add(Me.RBKreis)
        Me.GBTyp.Location = New System.Drawing.Point(3, 3)
        Me.GBTyp.Name = "GBTyp"
        Me.GBTyp.Size = New System.Drawing.Size(264, 44)
        Me.GBTyp.TabIndex = 0
        Me.GBTyp.TabStop = False
        Me.GBTyp.Text = "Typ"
        '
        'RBLinie
        '
        Me.RBLinie.AutoSize = True
        Me.RBLinie.Location = New System.Drawing.Point(138, 19)
        Me.RBLinie.Name = "RBLinie"
        Me.RBLinie.Size = New System.Drawing.Size(47, 17)
        Me.RBLinie.TabIndex = 0
        Me.RBLinie.TabStop = True
        Me.RBLinie.Text = "Linie"
        Me.RBLinie.UseVisualStyleBackColor = True
        '
        'RBRechteck
        '
        Me.RBRechteck.AutoSize = True
        Me.RBRechteck.Location = New System.Drawing.Point(6, 19)
        Me.RBRechteck.Name = "RBRechteck"
        Me.RBRechteck.Size = New System.Drawing.Size(72, 17)
        Me.RBRechteck.TabIndex = 0
        Me.RBRechteck.TabStop = True
        Me.RBRechteck.Text = "Rechteck"
        Me.RBRechteck.UseVisualStyleBackColor = True
        '
        'RBKreis
        '
        Me.RBKreis.AutoSize = True
        Me.RBKreis.Location = New System.Drawing.Point(84, 19)
        Me.RBKreis.Name = "RBKreis"
        Me.RBKreis.Size = New System.Drawing.Size(48, 17)
        Me.RBKreis.TabIndex = 0
        Me.RBKreis.TabStop = True
        Me.RBKreis.Text = "Kreis"
        Me.RBKreis.UseVisualStyleBackColor = True
        '
        'CBGefüllt
        '
        Me.CBGefüllt.AutoSize = True
        Me.CBGefüllt.Location = New System.Drawing.Point(9, 53)
        Me.CBGefüllt.Name = "CBGefüllt"
        Me.CBGefüllt.Size = New System.Drawing.Size(54, 17)
        Me.CBGefüllt.TabIndex = 1
        Me.CBGefüllt.Text = "gefüllt"
        Me.CBGefüllt.UseVisualStyleBackColor = True
        '
        'UcGroesse
        '
        Me.UcGroesse.Location = New System.Drawing.Point(0, 157)
        Me.UcGroesse.maxX = 100
        Me.UcGroesse.maxY = 36
        Me.UcGroesse.minX = -100
        Me.UcGroesse.minY = -20
        Me.UcGroesse.Name = "UcGroesse"
        Me.UcGroesse.Size = New System.Drawing.Size(264, 75)
        Me.UcGroesse.TabIndex = 3
        Me.UcGroesse.XLabel = "dX"
        Me.UcGroesse.YLabel = "dY"
        '
        'UcPos
        '
        Me.UcPos.Location = New System.Drawing.Point(3, 76)
        Me.UcPos.maxX = 97
        Me.UcPos.maxY = 33
        Me.UcPos.minX = -1
        Me.UcPos.minY = -1
        Me.UcPos.Name = "UcPos"
        Me.UcPos.Size = New System.Drawing.Size(264, 75)
        Me.UcPos.TabIndex = 2
        Me.UcPos.XLabel = "X"
        Me.UcPos.YLabel = "Y"
        '
        'ucForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.UcGroesse)
        Me.Controls.Add(Me.UcPos)
        Me.Controls.Add(Me.CBGefüllt)
        Me.Controls.Add(Me.GBTyp)
        Me.Name = "ucForm"
        Me.Size = New System.Drawing.Size(286, 239)
        Me.GBTyp.ResumeLayout(False)
        Me.GBTyp.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GBTyp As System.Windows.Forms.GroupBox
    Friend WithEvents RBKreis As System.Windows.Forms.RadioButton
    Friend WithEvents RBRechteck As System.Windows.Forms.RadioButton
    Friend WithEvents RBLinie As System.Windows.Forms.RadioButton
    Friend WithEvents CBGefüllt As System.Windows.Forms.CheckBox
    Friend WithEvents UcPos As LEDDisplay.ucXY
    Friend WithEvents UcGroesse As LEDDisplay.ucXY

End Class
