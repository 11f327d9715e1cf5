<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.TV = New System.Windows.Forms.TreeView()
        Me.BSet = New System.Windows.Forms.Button()
        Me.BText = New System.Windows.Forms.Button()
        Me.BForm = New System.Windows.Forms.Button()
        Me.BLoeschen = New System.Windows.Forms.Button()
        Me.BSpeichern = New System.Windows.Forms.Button()
        Me.BLaden = New System.Windows.Forms.Button()
        Me.BForm1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TB = New System.Windows.Forms.TextBox()
        Me.UcText1 = New LEDDisplay.ucText()
        Me.UcForm1 = New LEDDisplay.ucForm()
        Me.PB = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TBIP = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CBHelligkeit = New System.Windows.Forms.ComboBox()
        Me.BSenden = New System.Windows.Forms.Button()
        Me.TBScript = New System.Windows.Forms.TextBox()
        Me.BScript = New System.Windows.Forms.Button()
        Me.LScript = New System.Windows.Forms.Label()
        CType(Me.PB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TV
        '
        Me.TV.HideSelection = False
        Me.TV.Location = New System.Drawing.Point(12, 41)
        Me.TV.Name = "TV"
        Me.TV.Size = New System.Drawing.Size(200, 374)
        Me.TV.TabIndex = 7
        '
        'BSet
        '
        Me.BSet.Location = New System.Drawing.Point(12, 12)
        Me.BSet.Name = "BSet"
        Me.BSet.Size = New System.Drawing.Size(75, 23)
        Me.BSet.TabIndex = 0
        Me.BSet.Text = "Neues Set"
        Me.BSet.UseVisualStyleBackColor = True
        '
        'BText
        '
        Me.BText.Location = New System.Drawing.Point(93, 12)
        Me.BText.Name = "BText"
        Me.BText.Size = New System.Drawing.Size(75, 23)
        Me.BText.TabIndex = 1
        Me.BText.Text = "Text"
        Me.BText.UseVisualStyleBackColor = True
        '
        'BForm
        '
        Me.BForm.Location = New System.Drawing.Point(174, 12)
        Me.BForm.Name = "BForm"
        Me.BForm.Size = New System.Drawing.Size(75, 23)
        Me.BForm.TabIndex = 2
        Me.BForm.Text = "Form"
        Me.BForm.UseVisualStyleBackColor = True
        '
        'BLoeschen
        '
        Me.BLoeschen.Location = New System.Drawing.Point(255, 12)
        Me.BLoeschen.Name = "BLoeschen"
        Me.BLoeschen.Size = New System.Drawing.Size(75, 23)
        Me.BLoeschen.TabIndex = 3
        Me.BLoeschen.Text = "Löschen"
        Me.BLoeschen.UseVisualStyleBackColor = True
        '
        'BSpeichern
        '
        Me.BSpeichern.Location = New System.Drawing.Point(336, 12)
        Me.BSpeichern.Name = "BSpeichern"
        Me.BSpeichern.Size = New System.Drawing.Size(75, 23)
        Me.BSpeichern.TabIndex = 4
        Me.BSpeichern.Text = "Speichern"
        Me.BSpeichern.UseVisualStyleBackColor = True
        '
        'BLaden
        '
        Me.BLaden.Location = New System.Drawing.Point(417, 12)
        Me.BLaden.Name = "BLaden"
        Me.BLaden.Size = New System.Drawing.Size(75, 23)
        Me.BLaden.TabIndex = 5
        Me.BLaden.Text = "Laden"
        Me.BLaden.UseVisualStyleBackColor = True
        '
        'BForm1
        '
        Me.BForm1.Location = New System.Drawing.Point(498, 12)
        Me.BForm1.Name = "BForm1"
        Me.BForm1.Size = New System.Drawing.Size(75, 23)
        Me.BForm1.TabIndex = 6
        Me.BForm1.Text = "Form1"
        Me.BForm1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(218, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Text"
        '
        'TB
        '
        Me.TB.Location = New System.Drawing.Point(252, 41)
        Me.TB.Name = "TB"
        Me.TB.Size = New System.Drawing.Size(300, 20)
        Me.TB.TabIndex = 9
        '
        'UcText1
        '
        Me.UcText1.Location = New System.Drawing.Point(218, 67)
        Me.UcText1.Name = "UcText1"
        Me.UcText1.Padding = New System.Windows.Forms.Padding(3)
        Me.UcText1.Size = New System.Drawing.Size(510, 321)
        Me.UcText1.TabIndex = 10
        '
        'UcForm1
        '
        Me.UcForm1.Location = New System.Drawing.Point(218, 67)
        Me.UcForm1.Name = "UcForm1"
        Me.UcForm1.Size = New System.Drawing.Size(286, 239)
        Me.UcForm1.TabIndex = 11
        Me.UcForm1.Visible = False
        '
        'PB
        '
        Me.PB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PB.Location = New System.Drawing.Point(12, 421)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(290, 50)
        Me.PB.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PB.TabIndex = 12
        Me.PB.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(318, 424)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(17, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "IP"
        '
        'TBIP
        '
        Me.TBIP.Location = New System.Drawing.Point(374, 421)
        Me.TBIP.Name = "TBIP"
        Me.TBIP.Size = New System.Drawing.Size(120, 20)
        Me.TBIP.TabIndex = 14
        Me.TBIP.Text = "192.168.178.99"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(318, 451)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Helligkeit"
        '
        'CBHelligkeit
        '
        Me.CBHelligkeit.FormattingEnabled = True
        Me.CBHelligkeit.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5"})
        Me.CBHelligkeit.Location = New System.Drawing.Point(374, 447)
        Me.CBHelligkeit.Name = "CBHelligkeit"
        Me.CBHelligkeit.Size = New System.Drawing.Size(49, 21)
        Me.CBHelligkeit.TabIndex = 16
        Me.CBHelligkeit.Text = "5"
        '
        'BSenden
        '
        Me.BSenden.Location = New System.Drawing.Point(500, 419)
        Me.BSenden.Name = "BSenden"
        Me.BSenden.Size = New System.Drawing.Size(75, 23)
        Me.BSenden.TabIndex = 17
        Me.BSenden.Text = "Senden"
        Me.BSenden.UseVisualStyleBackColor = True
        '
        'TBScript
        '
        Me.TBScript.Location = New System.Drawing.Point(12, 483)
        Me.TBScript.Name = "TBScript"
        Me.TBScript.Size = New System.Drawing.Size(563, 20)
        Me.TBScript.TabIndex = 18
        '
        'BScript
        '
        Me.BScript.Location = New System.Drawing.Point(581, 481)
        Me.BScript.Name = "BScript"
        Me.BScript.Size = New System.Drawing.Size(75, 23)
        Me.BScript.TabIndex = 19
        Me.BScript.Text = "Ausführen"
        Me.BScript.UseVisualStyleBackColor = True
        '
        'LScript
        '
        Me.LScript.AutoSize = True
        Me.LScript.Location = New System.Drawing.Point(662, 486)
        Me.LScript.Name = "LScript"
        Me.LScript.Size = New System.Drawing.Size(0, 13)
        Me.LScript.TabIndex = 20
        '
        'FMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(740, 515)
        Me.Controls.Add(Me.LScript)
        Me.Controls.Add(Me.BScript)
        Me.Controls.Add(Me.TBScript)
        Me.Controls.Add(Me.BSenden)
        Me.Controls.Add(Me.CBHelligkeit)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TBIP)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PB)
        Me.Controls.Add(Me.UcForm1)
        Me.Controls.Add(Me.UcText1)
        Me.Controls.Add(Me.TB)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BForm1)
        Me.Controls.Add(Me.BLaden)
        Me.Controls.Add(Me.BSpeichern)
        Me.Controls.Add(Me.BLoeschen)
        Me.Controls.Add(Me.BForm)
        Me.Controls.Add(Me.BText)
        Me.Controls.Add(Me.BSet)
        Me.Controls.Add(Me.TV)
        Me.Name = "FMain"
        Me.Text = "LED Display"
        CType(Me.PB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TV As System.Windows.Forms.TreeView
    Friend WithEvents BSet As System.Windows.Forms.Button
    Friend WithEvents BText As System.Windows.Forms.Button
    Friend WithEvents BForm As System.Windows.Forms.Button
    Friend WithEvents BLoeschen As System.Windows.Forms.Button
    Friend WithEvents BSpeichern As System.Windows.Forms.Button
    Friend WithEvents BLaden As System.Windows.Forms.Button
    Friend WithEvents BForm1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TB As System.Windows.Forms.TextBox
    Friend WithEvents UcText1 As LEDDisplay.ucText
    Friend WithEvents UcForm1 As LEDDisplay.ucForm
    Friend WithEvents PB As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TBIP As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CBHelligkeit As System.Windows.Forms.ComboBox
    Friend WithEvents BSenden As System.Windows.Forms.Button
    Friend WithEvents TBScript As System.Windows.Forms.TextBox
    Friend WithEvents BScript As System.Windows.Forms.Button
    Friend WithEvents LScript As System.Windows.Forms.Label

End Class
