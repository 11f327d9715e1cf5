<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucXY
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucXY))
        Me.BRunter = New System.Windows.Forms.Button
        Me.IL = New System.Windows.Forms.ImageList(Me.components)
        Me.BLinks = New System.Windows.Forms.Button
        Me.BRechts = New System.Windows.Forms.Button
        Me.BHoch = New System.Windows.Forms.Button
        Me.LabelY = New System.Windows.Forms.Label
        Me.UDX = New System.Windows.Forms.NumericUpDown
        Me.LabelX = New System.Windows.Forms.Label
        Me.UDY = New System.Windows.Forms.NumericUpDown
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.UDX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UDY, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BRunter
        '
        Me.BRunter.ImageIndex = 0
        Me.BRunter.ImageList = Me.IL
        Me.BRunter.Location = New System.Drawing.Point(190, 44)
        Me.BRunter.Name = "BRunter"
        Me.BRunter.Size = New System.Drawing.Size(30, 23)
        Me.BRunter.TabIndex = 11
        Me.BRunter.UseVisualStyleBackColor = True
        '
        'IL
        '
        Me.IL.ImageStream = CType(resources.GetObject("IL.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IL.TransparentColor = System.Drawing.Color.Magenta
        Me.IL.Images.SetKeyName(0, "FillDown.bmp")
        Me.IL.Images.SetKeyName(1, "FillLeft.bmp")
        Me.IL.Images.SetKeyName(2, "FillRight.bmp")
        Me.IL.Images.SetKeyName(3, "FillUp.bmp")
        '
        'BLinks
        '
        Me.BLinks.ImageIndex = 1
        Me.BLinks.ImageList = Me.IL
        Me.BLinks.Location = New System.Drawing.Point(154, 23)
        Me.BLinks.Name = "BLinks"
        Me.BLinks.Size = New System.Drawing.Size(30, 23)
        Me.BLinks.TabIndex = 12
        Me.BLinks.UseVisualStyleBackColor = True
        '
        'BRechts
        '
        Me.BRechts.ImageIndex = 2
        Me.BRechts.ImageList = Me.IL
        Me.BRechts.Location = New System.Drawing.Point(226, 23)
        Me.BRechts.Name = "BRechts"
        Me.BRechts.Size = New System.Drawing.Size(30, 23)
        Me.BRechts.TabIndex = 13
        Me.BRechts.UseVisualStyleBackColor = True
        '
        'BHoch
        '
        Me.BHoch.ImageIndex = 3
        Me.BHoch.ImageList = Me.IL
        Me.BHoch.Location = New System.Drawing.Point(190, 3)
        Me.BHoch.Name = "BHoch"
        Me.BHoch.Size = New System.Drawing.Size(30, 23)
        Me.BHoch.TabIndex = 14
        Me.BHoch.UseVisualStyleBackColor = True
        '
        'LabelY
        '
        Me.LabelY.AutoSize = True
        Me.LabelY.Location = New System.Drawing.Point(6, 42)
        Me.LabelY.Name = "LabelY"
        Me.LabelY.Size = New System.Drawing.Size(14, 13)
        Me.LabelY.TabIndex = 9
        Me.LabelY.Text = "Y"
        '
        'UDX
        '
        Me.UDX.Location = New System.Drawing.Point(49, 14)
        Me.UDX.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.UDX.Minimum = New Decimal(New Integer() {120, 0, 0, -2147483648})
        Me.UDX.Name = "UDX"
        Me.UDX.Size = New System.Drawing.Size(81, 20)
        Me.UDX.TabIndex = 7
        Me.UDX.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'LabelX
        '
        Me.LabelX.AutoSize = True
        Me.LabelX.Location = New System.Drawing.Point(6, 16)
        Me.LabelX.Name = "LabelX"
        Me.LabelX.Size = New System.Drawing.Size(14, 13)
        Me.LabelX.TabIndex = 10
        Me.LabelX.Text = "X"
        '
        'UDY
        '
        Me.UDY.Location = New System.Drawing.Point(49, 40)
        Me.UDY.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.UDY.Name = "UDY"
        Me.UDY.Size = New System.Drawing.Size(81, 20)
        Me.UDY.TabIndex = 8
        Me.UDY.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'ucXY
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.BRunter)
        Me.Controls.Add(Me.BLinks)
        Me.Controls.Add(Me.BRechts)
        Me.Controls.Add(Me.BHoch)
        Me.Controls.Add(Me.LabelY)
        Me.Controls.Add(Me.UDX)
        Me.Controls.Add(Me.LabelX)
        Me.Controls.Add(Me.UDY)
        Me.Name = "ucXY"
        Me.Size = New System.Drawing.Size(264, 75)
        CType(Me.UDX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UDY, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BRunter As System.Windows.Forms.Button
    Friend WithEvents BLinks As System.Windows.Forms.Button
    Friend WithEvents BRechts As System.Windows.Forms.Button
    Friend WithEvents BHoch As System.Windows.Forms.Button
    Friend WithEvents LabelY As System.Windows.Forms.Label
    Friend WithEvents UDX As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelX As System.Windows.Forms.Label
    Friend WithEvents UDY As System.Windows.Forms.NumericUpDown
    Friend WithEvents IL As System.Windows.Forms.ImageList
    Friend WithEvents Timer1 As System.Windows.Forms.Timer


End Class
