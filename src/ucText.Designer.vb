<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucText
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
        Me.CBUnterstrichen = New System.Windows.Forms.CheckBox()
        Me.CBKursiv = New System.Windows.Forms.CheckBox()
        Me.CBFett = New System.Windows.Forms.CheckBox()
        Me.UDFontsize = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BZeichen = New System.Windows.Forms.Button()
        Me.LFont = New System.Windows.Forms.Label()
        Me.UcXY1 = New LEDDisplay.ucXY()
        Me.FLB = New LEDDisplay.FontListBox()
        CType(Me.UDFontsize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CBUnterstrichen
        '
        Me.CBUnterstrichen.AutoSize = True
        Me.CBUnterstrichen.Location = New System.Drawing.Point(326, 58)
        Me.CBUnterstrichen.Name = "CBUnterstrichen"
        Me.CBUnterstrichen.Size = New System.Drawing.Size(89, 17)
        Me.CBUnterstrichen.TabIndex = 10
        Me.CBUnterstrichen.Text = "Unterstrichen"
        Me.CBUnterstrichen.UseVisualStyleBackColor = True
        '
        'CBKursiv
        '
        Me.CBKursiv.AutoSize = True
        Me.CBKursiv.Location = New System.Drawing.Point(265, 58)
        Me.CBKursiv.Name = "CBKursiv"
        Me.CBKursiv.Size = New System.Drawing.Size(55, 17)
        Me.CBKursiv.TabIndex = 9
        Me.CBKursiv.Text = "Kursiv"
        Me.CBKursiv.UseVisualStyleBackColor = True
        '
        'CBFett
        '
        Me.CBFett.AutoSize = True
        Me.CBFett.Location = New System.Drawing.Point(207, 58)
        Me.CBFett.Name = "CBFett"
        Me.CBFett.Size = New System.Drawing.Size(44, 17)
        Me.CBFett.TabIndex = 11
        Me.CBFett.Text = "Fett"
        Me.CBFett.UseVisualStyleBackColor = True
        '
        'UDFontsize
        '
        Me.UDFontsize.Location = New System.Drawing.Point(262, 29)
        Me.UDFontsize.Maximum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.UDFontsize.Minimum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.UDFontsize.Name = "UDFontsize"
        Me.UDFontsize.Size = New System.Drawing.Size(81, 20)
        Me.UDFontsize.TabIndex = 7
        Me.UDFontsize.Value = New Decimal(New Integer() {6, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(204, 34)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Fontsize"
        '
        'BZeichen
        '
        Me.BZeichen.Location = New System.Drawing.Point(210, 189)
        Me.BZeichen.Name = "BZeichen"
        Me.BZeichen.Size = New System.Drawing.Size(75, 23)
        Me.BZeichen.TabIndex = 14
        Me.BZeichen.Text = "Zeichen..."
        Me.BZeichen.UseVisualStyleBackColor = True
        '
        'LFont
        '
        Me.LFont.AutoSize = True
        Me.LFont.Location = New System.Drawing.Point(196, 300)
        Me.LFont.Name = "LFont"
        Me.LFont.Size = New System.Drawing.Size(57, 13)
        Me.LFont.TabIndex = 16
        Me.LFont.Text = "Fontname:"
        '
        'UcXY1
        '
        Me.UcXY1.Location = New System.Drawing.Point(211, 78)
        Me.UcXY1.maxX = 1200
        Me.UcXY1.maxY = 1000
        Me.UcXY1.minX = -1200
        Me.UcXY1.minY = -1000
        Me.UcXY1.Name = "UcXY1"
        Me.UcXY1.Size = New System.Drawing.Size(264, 75)
        Me.UcXY1.TabIndex = 13
        Me.UcXY1.XLabel = "X"
        Me.UcXY1.YLabel = "Y"
        '
        'FLB
        '
        Me.FLB.Dock = System.Windows.Forms.DockStyle.Left
        Me.FLB.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.FLB.FontSize = 10!
        Me.FLB.FormattingEnabled = True
        Me.FLB.Items.AddRange(New Object() {"Andalus", "Angsana New", "AngsanaUPC", "Aparajita", "Arabic Typesetting", "Arial", "Arial Black", "Arial Narrow", "Arial Unicode MS", "Batang", "BatangChe", "Book Antiqua", "Bookman Old Style", "Bookshelf Symbol 7", "Bradley Hand ITC", "Browallia New", "BrowalliaUPC", "Calibri", "Cambria", "Cambria Math", "Candara", "Century", "Century Gothic", "chs_boot", "cht_boot", "Comic Sans MS", "Consolas", "Constantia", "Corbel", "Cordia New", "CordiaUPC", "Courier New", "DaunPenh", "David", "DFKai-SB", "DilleniaUPC", "DokChampa", "Dotum", "DotumChe", "Ebrima", "Estrangelo Edessa", "EucrosiaUPC", "Euphemia", "FangSong", "Franklin Gothic Medium", "FrankRuehl", "FreesiaUPC", "Freestyle Script", "French Script MT", "Gabriola", "Garamond", "Gautami", "Georgia", "Gisha", "Gulim", "GulimChe", "Gungsuh", "GungsuhChe", "Impact", "IrisUPC", "Iskoola Pota", "JasmineUPC", "jpn_boot", "Juice ITC", "KaiTi", "Kalinga", "Kartika", "Khmer UI", "KodchiangUPC", "Kokila", "kor_boot", "Kristen ITC", "Lao UI", "Latha", "Leelawadee", "Levenim MT", "LilyUPC", "Lucida Bright", "Lucida Console", "Lucida Handwriting", "Lucida Sans", "Lucida Sans Typewriter", "Lucida Sans Unicode", "Malgun Gothic", "Mangal", "Marlett", "Meiryo", "Meiryo UI", "Microsoft Himalaya", "Microsoft JhengHei", "Microsoft New Tai Lue", "Microsoft PhagsPa", "Microsoft Sans Serif", "Microsoft Tai Le", "Microsoft Uighur", "Microsoft YaHei", "Microsoft Yi Baiti", "MingLiU", "MingLiU-ExtB", "MingLiU_HKSCS", "MingLiU_HKSCS-ExtB", "Miriam", "Miriam Fixed", "Mistral", "Mongolian Baiti", "MoolBoran", "MS Gothic", "MS Mincho", "MS PGothic", "MS PMincho", "MS Reference Sans Serif", "MS Reference Specialty", "MS UI Gothic", "MT Extra", "MV Boli", "Narkisim", "NSimSun", "Nyala", "Palatino Linotype", "Papyrus", "Plantagenet Cherokee", "PMingLiU", "PMingLiU-ExtB", "Pristina", "Raavi", "Rod", "Sakkal Majalla", "Segoe Print", "Segoe Script", "Segoe UI", "Segoe UI Light", "Segoe UI Semibold", "Segoe UI Symbol", "Shonar Bangla", "Shruti", "SimHei", "Simplified Arabic", "Simplified Arabic Fixed", "SimSun", "SimSun-ExtB", "Sylfaen", "Symbol", "Tahoma", "Tempus Sans ITC", "Times New Roman", "Traditional Arabic", "Trebuchet MS", "Tunga", "Utsaah", "Vani", "Verdana", "Vijaya", "Vrinda", "Webdings", "wgl4_boot", "Wingdings", "Wingdings 2", "Wingdings 3", "Andalus", "Angsana New", "AngsanaUPC", "Aparajita", "Arabic Typesetting", "Arial", "Arial Black", "Arial Narrow", "Arial Unicode MS", "Batang", "BatangChe", "Book Antiqua", "Bookman Old Style", "Bookshelf Symbol 7", "Bradley Hand ITC", "Browallia New", "BrowalliaUPC", "Calibri", "Cambria", "Cambria Math", "Candara", "Century", "Century Gothic", "chs_boot", "cht_boot", "Comic Sans MS", "Consolas", "Constantia", "Corbel", "Cordia New", "CordiaUPC", "Courier New", "DaunPenh", "David", "DFKai-SB", "DilleniaUPC", "DokChampa", "Dotum", "DotumChe", "Ebrima", "Estrangelo Edessa", "EucrosiaUPC", "Euphemia", "FangSong", "Franklin Gothic Medium", "FrankRuehl", "FreesiaUPC", "Freestyle Script", "French Script MT", "Gabriola", "Garamond", "Gautami", "Georgia", "Gisha", "Gulim", "GulimChe", "Gungsuh", "GungsuhChe", "Impact", "IrisUPC", "Iskoola Pota", "JasmineUPC", "jpn_boot", "Juice ITC", "KaiTi", "Kalinga", "Kartika", "Khmer UI", "KodchiangUPC", "Kokila", "kor_boot", "Kristen ITC", "Lao UI", "Latha", "Leelawadee", "Levenim MT", "LilyUPC", "Lucida Bright", "Lucida Console", "Lucida Handwriting", "Lucida Sans", "Lucida Sans Typewriter", "Lucida Sans Unicode", "Malgun Gothic", "Mangal", "Marlett", "Meiryo", "Meiryo UI", "Microsoft Himalaya", "Microsoft JhengHei", "Microsoft New Tai Lue", "Microsoft PhagsPa", "Microsoft Sans Serif", "Microsoft Tai Le", "Microsoft Uighur", "Microsoft YaHei", "Microsoft Yi Baiti", "MingLiU", "MingLiU-ExtB", "MingLiU_HKSCS", "MingLiU_HKSCS-ExtB", "Miriam", "Miriam Fixed", "Mistral", "Mongolian Baiti", "MoolBoran", "MS Gothic", "MS Mincho", "MS PGothic", "MS PMincho", "MS Reference Sans Serif", "MS Reference Specialty", "MS UI Gothic", "MT Extra", "MV Boli", "Narkisim", "NSimSun", "Nyala", "Palatino Linotype", "Papyrus", "Plantagenet Cherokee", "PMingLiU", "PMingLiU-ExtB", "Pristina", "Raavi", "Rod", "Sakkal Majalla", "Segoe Print", "Segoe Script", "Segoe UI", "Segoe UI Light", "Segoe UI Semibold", "Segoe UI Symbol", "Shonar Bangla", "Shruti", "SimHei", "Simplified Arabic", "Simplified Arabic Fixed", "SimSun", "SimSun-ExtB", "Sylfaen", "Symbol", "Tahoma", "Tempus Sans ITC", "Times New Roman", "Traditional Arabic", "Trebuchet MS", "Tunga", "Utsaah", "Vani", "Verdana", "Vijaya", "Vrinda", "Webdings", "wgl4_boot", "Wingdings", "Wingdings 2", "Wingdings 3"})
        Me.FLB.Location = New System.Drawing.Point(3, 3)
        Me.FLB.Name = "FLB"
        Me.FLB.Size = New System.Drawing.Size(184, 315)
        Me.FLB.TabIndex = 12
        '
        'ucText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LFont)
        Me.Controls.Add(Me.BZeichen)
        Me.Controls.Add(Me.UcXY1)
        Me.Controls.Add(Me.FLB)
        Me.Controls.Add(Me.CBUnterstrichen)
        Me.Controls.Add(Me.CBFett)
        Me.Controls.Add(Me.CBKursiv)
        Me.Controls.Add(Me.UDFontsize)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ucText"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Size = New System.Drawing.Size(510, 321)
        CType(Me.UDFontsize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CBUnterstrichen As System.Windows.Forms.CheckBox
    Friend WithEvents CBKursiv As System.Windows.Forms.CheckBox
    Friend WithEvents CBFett As System.Windows.Forms.CheckBox
    Friend WithEvents UDFontsize As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FLB As LEDDisplay.FontListBox
    Friend WithEvents UcXY1 As LEDDisplay.ucXY
    Friend WithEvents BZeichen As System.Windows.Forms.Button
    Friend WithEvents LFont As System.Windows.Forms.Label

End Class
