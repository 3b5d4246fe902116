<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPortfolioEntry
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Wizard1 = New Wizard()
        Me.wpComposition = New WizardPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.NumbersOnlyPlaceholderTextBox7 = New Rules.NumbersOnlyPlaceholderTextBox()
        Me.NumbersOnlyPlaceholderTextBox8 = New Rules.NumbersOnlyPlaceholderTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.NumbersOnlyPlaceholderTextBox9 = New Rules.NumbersOnlyPlaceholderTextBox()
        Me.NumbersOnlyPlaceholderTextBox10 = New Rules.NumbersOnlyPlaceholderTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.NumbersOnlyPlaceholderTextBox11 = New Rules.NumbersOnlyPlaceholderTextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ComboWithBorder1 = New ComboWithBorder()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.NumbersOnlyPlaceholderTextBox6 = New Rules.NumbersOnlyPlaceholderTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ComboWithBorder2 = New ComboWithBorder()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ComboWithBorder3 = New ComboWithBorder()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.NumbersOnlyPlaceholderTextBox1 = New Rules.NumbersOnlyPlaceholderTextBox()
        Me.NumbersOnlyPlaceholderTextBox2 = New Rules.NumbersOnlyPlaceholderTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.NumbersOnlyPlaceholderTextBox5 = New Rules.NumbersOnlyPlaceholderTextBox()
        Me.NumbersOnlyPlaceholderTextBox3 = New Rules.NumbersOnlyPlaceholderTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.NumbersOnlyPlaceholderTextBox4 = New Rules.NumbersOnlyPlaceholderTextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.wpSummary = New WizardPage()
        Me.wpComponents = New WizardPage()
        Me.dg = New System.Windows.Forms.DataGridView()
        Me.colStock = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPrice = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colWeight = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLocked = New System.Windows.Forms.DataGridViewImageColumn()
        Me.colShares = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colShareWeightage = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmbScrip = New System.Windows.Forms.ComboBox()
        Me.lblMinInvestmentAmount = New System.Windows.Forms.Label()
        Me.btnEquiWeight = New System.Windows.Forms.Button()
        Me.btnMarketCapWeighted = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.wpInformation = New WizardPage()
        Me.btnDeleteImage = New System.Windows.Forms.Button()
        Me.btnLoadImage = New System.Windows.Forms.Button()
        Me.pbImage = New System.Windows.Forms.PictureBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Wizard1.SuspendLayout()
        Me.wpComposition.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.wpComponents.SuspendLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.wpInformation.SuspendLayout()
        CType(Me.pbImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Wizard1
        '
        Me.Wizard1.Controls.Add(Me.wpComposition)
        Me.Wizard1.Controls.Add(Me.wpInformation)
        Me.Wizard1.Controls.Add(Me.wpComponents)
        Me.Wizard1.Controls.Add(Me.wpSummary)
        Me.Wizard1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Wizard1.IsLastPageBackable = True
        Me.Wizard1.Location = New System.Drawing.Point(0, 0)
        Me.Wizard1.Name = "Wizard1"
        Me.Wizard1.Pages.AddRange(New WizardPage() {Me.wpComposition, Me.wpInformation, Me.wpComponents, Me.wpSummary})
        Me.Wizard1.Size = New System.Drawing.Size(805, 418)
        Me.Wizard1.TabIndex = 10
        '
        'wpComposition
        '
        Me.wpComposition.Controls.Add(Me.Panel3)
        Me.wpComposition.Controls.Add(Me.Panel2)
        Me.wpComposition.Controls.Add(Me.Panel1)
        Me.wpComposition.Controls.Add(Me.TextBox1)
        Me.wpComposition.Controls.Add(Me.Label3)
        Me.wpComposition.HeaderAreaHeight = 36
        Me.wpComposition.HeaderGlyphSIze = 24
        Me.wpComposition.HeaderTextPadding = 8
        Me.wpComposition.Location = New System.Drawing.Point(0, 0)
        Me.wpComposition.Name = "wpComposition"
        Me.wpComposition.Size = New System.Drawing.Size(805, 370)
        Me.wpComposition.Style = WizardPageStyle.Standard
        Me.wpComposition.TabIndex = 10
        Me.wpComposition.Title = "Composition"
        Me.wpComposition.WelcomeGlyphLocation = New System.Drawing.Point(0, 0)
        Me.wpComposition.WelcomeGlyphSize = 164
        Me.wpComposition.WelcomeStripColor1 = System.Drawing.Color.LightSteelBlue
        Me.wpComposition.WelcomeStripColor2 = System.Drawing.Color.Lavender
        Me.wpComposition.WelcomeStripMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.wpComposition.WelcomeStripWidth = 60
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label11)
        Me.Panel3.Controls.Add(Me.NumbersOnlyPlaceholderTextBox7)
        Me.Panel3.Controls.Add(Me.NumbersOnlyPlaceholderTextBox8)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.NumbersOnlyPlaceholderTextBox9)
        Me.Panel3.Controls.Add(Me.NumbersOnlyPlaceholderTextBox10)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.NumbersOnlyPlaceholderTextBox11)
        Me.Panel3.Location = New System.Drawing.Point(555, 120)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(227, 140)
        Me.Panel3.TabIndex = 42
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(68, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 13)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "NAV Index"
        '
        'NumbersOnlyPlaceholderTextBox7
        '
        Me.NumbersOnlyPlaceholderTextBox7.AllowDecimal = True
        Me.NumbersOnlyPlaceholderTextBox7.AllowMinus = True
        Me.NumbersOnlyPlaceholderTextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumbersOnlyPlaceholderTextBox7.ClearCutText = ""
        Me.NumbersOnlyPlaceholderTextBox7.ForeColor = System.Drawing.Color.Gray
        Me.NumbersOnlyPlaceholderTextBox7.Location = New System.Drawing.Point(131, 9)
        Me.NumbersOnlyPlaceholderTextBox7.Name = "NumbersOnlyPlaceholderTextBox7"
        Me.NumbersOnlyPlaceholderTextBox7.PlaceHolder = ""
        Me.NumbersOnlyPlaceholderTextBox7.Size = New System.Drawing.Size(81, 20)
        Me.NumbersOnlyPlaceholderTextBox7.TabIndex = 28
        '
        'NumbersOnlyPlaceholderTextBox8
        '
        Me.NumbersOnlyPlaceholderTextBox8.AllowDecimal = True
        Me.NumbersOnlyPlaceholderTextBox8.AllowMinus = True
        Me.NumbersOnlyPlaceholderTextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumbersOnlyPlaceholderTextBox8.ClearCutText = ""
        Me.NumbersOnlyPlaceholderTextBox8.ForeColor = System.Drawing.Color.Gray
        Me.NumbersOnlyPlaceholderTextBox8.Location = New System.Drawing.Point(131, 33)
        Me.NumbersOnlyPlaceholderTextBox8.Name = "NumbersOnlyPlaceholderTextBox8"
        Me.NumbersOnlyPlaceholderTextBox8.PlaceHolder = ""
        Me.NumbersOnlyPlaceholderTextBox8.Size = New System.Drawing.Size(81, 20)
        Me.NumbersOnlyPlaceholderTextBox8.TabIndex = 30
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(57, 108)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 13)
        Me.Label12.TabIndex = 37
        Me.Label12.Text = "Alpha Return"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(32, 36)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(94, 13)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "Annualized Return"
        '
        'NumbersOnlyPlaceholderTextBox9
        '
        Me.NumbersOnlyPlaceholderTextBox9.AllowDecimal = True
        Me.NumbersOnlyPlaceholderTextBox9.AllowMinus = True
        Me.NumbersOnlyPlaceholderTextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumbersOnlyPlaceholderTextBox9.ClearCutText = ""
        Me.NumbersOnlyPlaceholderTextBox9.ForeColor = System.Drawing.Color.Gray
        Me.NumbersOnlyPlaceholderTextBox9.Location = New System.Drawing.Point(131, 105)
        Me.NumbersOnlyPlaceholderTextBox9.Name = "NumbersOnlyPlaceholderTextBox9"
        Me.NumbersOnlyPlaceholderTextBox9.PlaceHolder = ""
        Me.NumbersOnlyPlaceholderTextBox9.Size = New System.Drawing.Size(81, 20)
        Me.NumbersOnlyPlaceholderTextBox9.TabIndex = 36
        '
        'NumbersOnlyPlaceholderTextBox10
        '
        Me.NumbersOnlyPlaceholderTextBox10.AllowDecimal = True
        Me.NumbersOnlyPlaceholderTextBox10.AllowMinus = True
        Me.NumbersOnlyPlaceholderTextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumbersOnlyPlaceholderTextBox10.ClearCutText = ""
        Me.NumbersOnlyPlaceholderTextBox10.ForeColor = System.Drawing.Color.Gray
        Me.NumbersOnlyPlaceholderTextBox10.Location = New System.Drawing.Point(131, 57)
        Me.NumbersOnlyPlaceholderTextBox10.Name = "NumbersOnlyPlaceholderTextBox10"
        Me.NumbersOnlyPlaceholderTextBox10.PlaceHolder = ""
        Me.NumbersOnlyPlaceholderTextBox10.Size = New System.Drawing.Size(81, 20)
        Me.NumbersOnlyPlaceholderTextBox10.TabIndex = 32
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(30, 84)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(96, 13)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "Benchmark Return"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 60)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(113, 13)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "Return since inception"
        '
        'NumbersOnlyPlaceholderTextBox11
        '
        Me.NumbersOnlyPlaceholderTextBox11.AllowDecimal = True
        Me.NumbersOnlyPlaceholderTextBox11.AllowMinus = True
        Me.NumbersOnlyPlaceholderTextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumbersOnlyPlaceholderTextBox11.ClearCutText = ""
        Me.NumbersOnlyPlaceholderTextBox11.ForeColor = System.Drawing.Color.Gray
        Me.NumbersOnlyPlaceholderTextBox11.Location = New System.Drawing.Point(131, 81)
        Me.NumbersOnlyPlaceholderTextBox11.Name = "NumbersOnlyPlaceholderTextBox11"
        Me.NumbersOnlyPlaceholderTextBox11.PlaceHolder = ""
        Me.NumbersOnlyPlaceholderTextBox11.Size = New System.Drawing.Size(81, 20)
        Me.NumbersOnlyPlaceholderTextBox11.TabIndex = 34
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.ComboWithBorder1)
        Me.Panel2.Controls.Add(Me.CheckBox1)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.DateTimePicker1)
        Me.Panel2.Controls.Add(Me.NumbersOnlyPlaceholderTextBox6)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.TextBox2)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label22)
        Me.Panel2.Controls.Add(Me.ComboWithBorder2)
        Me.Panel2.Controls.Add(Me.Label21)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me.ComboWithBorder3)
        Me.Panel2.Location = New System.Drawing.Point(22, 120)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(238, 230)
        Me.Panel2.TabIndex = 41
        '
        'ComboWithBorder1
        '
        Me.ComboWithBorder1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboWithBorder1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboWithBorder1.FormattingEnabled = True
        Me.ComboWithBorder1.Location = New System.Drawing.Point(103, 21)
        Me.ComboWithBorder1.MyBorderColor = System.Drawing.SystemColors.ControlDark
        Me.ComboWithBorder1.Name = "ComboWithBorder1"
        Me.ComboWithBorder1.Size = New System.Drawing.Size(121, 21)
        Me.ComboWithBorder1.TabIndex = 4
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CheckBox1.Location = New System.Drawing.Point(103, 79)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(64, 17)
        Me.CheckBox1.TabIndex = 3
        Me.CheckBox1.Text = "Is Active"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(27, 192)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(71, 13)
        Me.Label10.TabIndex = 39
        Me.Label10.Text = "Target CAGR"
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.CustomFormat = "dd MMM yyyy"
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DateTimePicker1.Location = New System.Drawing.Point(103, 133)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(121, 20)
        Me.DateTimePicker1.TabIndex = 5
        '
        'NumbersOnlyPlaceholderTextBox6
        '
        Me.NumbersOnlyPlaceholderTextBox6.AllowDecimal = True
        Me.NumbersOnlyPlaceholderTextBox6.AllowMinus = True
        Me.NumbersOnlyPlaceholderTextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumbersOnlyPlaceholderTextBox6.ClearCutText = ""
        Me.NumbersOnlyPlaceholderTextBox6.ForeColor = System.Drawing.Color.Gray
        Me.NumbersOnlyPlaceholderTextBox6.Location = New System.Drawing.Point(103, 189)
        Me.NumbersOnlyPlaceholderTextBox6.Name = "NumbersOnlyPlaceholderTextBox6"
        Me.NumbersOnlyPlaceholderTextBox6.PlaceHolder = ""
        Me.NumbersOnlyPlaceholderTextBox6.Size = New System.Drawing.Size(121, 20)
        Me.NumbersOnlyPlaceholderTextBox6.TabIndex = 38
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(25, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Risk Category"
        '
        'TextBox2
        '
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Location = New System.Drawing.Point(103, 161)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(121, 20)
        Me.TextBox2.TabIndex = 27
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(12, 53)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(86, 13)
        Me.Label19.TabIndex = 21
        Me.Label19.Text = "Weightage Type"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(51, 164)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(47, 13)
        Me.Label22.TabIndex = 26
        Me.Label22.Text = "Duration"
        '
        'ComboWithBorder2
        '
        Me.ComboWithBorder2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboWithBorder2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboWithBorder2.FormattingEnabled = True
        Me.ComboWithBorder2.Location = New System.Drawing.Point(103, 50)
        Me.ComboWithBorder2.MyBorderColor = System.Drawing.SystemColors.ControlDark
        Me.ComboWithBorder2.Name = "ComboWithBorder2"
        Me.ComboWithBorder2.Size = New System.Drawing.Size(121, 21)
        Me.ComboWithBorder2.TabIndex = 22
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(43, 137)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(55, 13)
        Me.Label21.TabIndex = 25
        Me.Label21.Text = "Start Date"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(60, 107)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(38, 13)
        Me.Label20.TabIndex = 23
        Me.Label20.Text = "Owner"
        '
        'ComboWithBorder3
        '
        Me.ComboWithBorder3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboWithBorder3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboWithBorder3.FormattingEnabled = True
        Me.ComboWithBorder3.Location = New System.Drawing.Point(103, 104)
        Me.ComboWithBorder3.MyBorderColor = System.Drawing.SystemColors.ControlDark
        Me.ComboWithBorder3.Name = "ComboWithBorder3"
        Me.ComboWithBorder3.Size = New System.Drawing.Size(121, 21)
        Me.ComboWithBorder3.TabIndex = 24
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.NumbersOnlyPlaceholderTextBox1)
        Me.Panel1.Controls.Add(Me.NumbersOnlyPlaceholderTextBox2)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.NumbersOnlyPlaceholderTextBox5)
        Me.Panel1.Controls.Add(Me.NumbersOnlyPlaceholderTextBox3)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.NumbersOnlyPlaceholderTextBox4)
        Me.Panel1.Location = New System.Drawing.Point(268, 120)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(279, 140)
        Me.Panel1.TabIndex = 40
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(14, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(142, 13)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Minimum Investment Amount"
        '
        'NumbersOnlyPlaceholderTextBox1
        '
        Me.NumbersOnlyPlaceholderTextBox1.AllowDecimal = True
        Me.NumbersOnlyPlaceholderTextBox1.AllowMinus = True
        Me.NumbersOnlyPlaceholderTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumbersOnlyPlaceholderTextBox1.ClearCutText = ""
        Me.NumbersOnlyPlaceholderTextBox1.ForeColor = System.Drawing.Color.Gray
        Me.NumbersOnlyPlaceholderTextBox1.Location = New System.Drawing.Point(161, 9)
        Me.NumbersOnlyPlaceholderTextBox1.Name = "NumbersOnlyPlaceholderTextBox1"
        Me.NumbersOnlyPlaceholderTextBox1.PlaceHolder = ""
        Me.NumbersOnlyPlaceholderTextBox1.Size = New System.Drawing.Size(100, 20)
        Me.NumbersOnlyPlaceholderTextBox1.TabIndex = 28
        '
        'NumbersOnlyPlaceholderTextBox2
        '
        Me.NumbersOnlyPlaceholderTextBox2.AllowDecimal = True
        Me.NumbersOnlyPlaceholderTextBox2.AllowMinus = True
        Me.NumbersOnlyPlaceholderTextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumbersOnlyPlaceholderTextBox2.ClearCutText = ""
        Me.NumbersOnlyPlaceholderTextBox2.ForeColor = System.Drawing.Color.Gray
        Me.NumbersOnlyPlaceholderTextBox2.Location = New System.Drawing.Point(161, 33)
        Me.NumbersOnlyPlaceholderTextBox2.Name = "NumbersOnlyPlaceholderTextBox2"
        Me.NumbersOnlyPlaceholderTextBox2.PlaceHolder = ""
        Me.NumbersOnlyPlaceholderTextBox2.Size = New System.Drawing.Size(100, 20)
        Me.NumbersOnlyPlaceholderTextBox2.TabIndex = 30
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(65, 108)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 13)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "SIP in multiples of"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(31, 36)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(125, 13)
        Me.Label6.TabIndex = 31
        Me.Label6.Text = "Investment in multiples of"
        '
        'NumbersOnlyPlaceholderTextBox5
        '
        Me.NumbersOnlyPlaceholderTextBox5.AllowDecimal = True
        Me.NumbersOnlyPlaceholderTextBox5.AllowMinus = True
        Me.NumbersOnlyPlaceholderTextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumbersOnlyPlaceholderTextBox5.ClearCutText = ""
        Me.NumbersOnlyPlaceholderTextBox5.ForeColor = System.Drawing.Color.Gray
        Me.NumbersOnlyPlaceholderTextBox5.Location = New System.Drawing.Point(161, 105)
        Me.NumbersOnlyPlaceholderTextBox5.Name = "NumbersOnlyPlaceholderTextBox5"
        Me.NumbersOnlyPlaceholderTextBox5.PlaceHolder = ""
        Me.NumbersOnlyPlaceholderTextBox5.Size = New System.Drawing.Size(100, 20)
        Me.NumbersOnlyPlaceholderTextBox5.TabIndex = 36
        '
        'NumbersOnlyPlaceholderTextBox3
        '
        Me.NumbersOnlyPlaceholderTextBox3.AllowDecimal = True
        Me.NumbersOnlyPlaceholderTextBox3.AllowMinus = True
        Me.NumbersOnlyPlaceholderTextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumbersOnlyPlaceholderTextBox3.ClearCutText = ""
        Me.NumbersOnlyPlaceholderTextBox3.ForeColor = System.Drawing.Color.Gray
        Me.NumbersOnlyPlaceholderTextBox3.Location = New System.Drawing.Point(161, 57)
        Me.NumbersOnlyPlaceholderTextBox3.Name = "NumbersOnlyPlaceholderTextBox3"
        Me.NumbersOnlyPlaceholderTextBox3.PlaceHolder = ""
        Me.NumbersOnlyPlaceholderTextBox3.Size = New System.Drawing.Size(100, 20)
        Me.NumbersOnlyPlaceholderTextBox3.TabIndex = 32
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(49, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(107, 13)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "Minimum SIP Amount"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(35, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(121, 13)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "Minimum Topup Amount"
        '
        'NumbersOnlyPlaceholderTextBox4
        '
        Me.NumbersOnlyPlaceholderTextBox4.AllowDecimal = True
        Me.NumbersOnlyPlaceholderTextBox4.AllowMinus = True
        Me.NumbersOnlyPlaceholderTextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.NumbersOnlyPlaceholderTextBox4.ClearCutText = ""
        Me.NumbersOnlyPlaceholderTextBox4.ForeColor = System.Drawing.Color.Gray
        Me.NumbersOnlyPlaceholderTextBox4.Location = New System.Drawing.Point(161, 81)
        Me.NumbersOnlyPlaceholderTextBox4.Name = "NumbersOnlyPlaceholderTextBox4"
        Me.NumbersOnlyPlaceholderTextBox4.PlaceHolder = ""
        Me.NumbersOnlyPlaceholderTextBox4.Size = New System.Drawing.Size(100, 20)
        Me.NumbersOnlyPlaceholderTextBox4.TabIndex = 34
        '
        'TextBox1
        '
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Location = New System.Drawing.Point(95, 59)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(255, 20)
        Me.TextBox1.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(40, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Name"
        '
        'wpSummary
        '
        Me.wpSummary.HeaderAreaHeight = 36
        Me.wpSummary.HeaderGlyphSIze = 24
        Me.wpSummary.HeaderTextPadding = 8
        Me.wpSummary.Location = New System.Drawing.Point(0, 0)
        Me.wpSummary.Name = "wpSummary"
        Me.wpSummary.Size = New System.Drawing.Size(837, 417)
        Me.wpSummary.Style = WizardPageStyle.Standard
        Me.wpSummary.TabIndex = 13
        Me.wpSummary.Title = "Summary"
        Me.wpSummary.WelcomeGlyphLocation = New System.Drawing.Point(0, 0)
        Me.wpSummary.WelcomeGlyphSize = 164
        Me.wpSummary.WelcomeStripColor1 = System.Drawing.Color.LightSteelBlue
        Me.wpSummary.WelcomeStripColor2 = System.Drawing.Color.Lavender
        Me.wpSummary.WelcomeStripMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.wpSummary.WelcomeStripWidth = 60
        '
        'wpComponents
        '
        Me.wpComponents.Controls.Add(Me.dg)
        Me.wpComponents.Controls.Add(Me.cmbScrip)
        Me.wpComponents.Controls.Add(Me.lblMinInvestmentAmount)
        Me.wpComponents.Controls.Add(Me.btnEquiWeight)
        Me.wpComponents.Controls.Add(Me.btnMarketCapWeighted)
        Me.wpComponents.Controls.Add(Me.btnDelete)
        Me.wpComponents.Controls.Add(Me.Label1)
        Me.wpComponents.Controls.Add(Me.btnAdd)
        Me.wpComponents.Controls.Add(Me.Label2)
        Me.wpComponents.HeaderAreaHeight = 36
        Me.wpComponents.HeaderGlyphSIze = 24
        Me.wpComponents.HeaderTextPadding = 8
        Me.wpComponents.Location = New System.Drawing.Point(0, 0)
        Me.wpComponents.Name = "wpComponents"
        Me.wpComponents.Size = New System.Drawing.Size(805, 370)
        Me.wpComponents.Style = WizardPageStyle.Standard
        Me.wpComponents.TabIndex = 12
        Me.wpComponents.Title = "Components"
        Me.wpComponents.WelcomeGlyphLocation = New System.Drawing.Point(0, 0)
        Me.wpComponents.WelcomeGlyphSize = 164
        Me.wpComponents.WelcomeStripColor1 = System.Drawing.Color.LightSteelBlue
        Me.wpComponents.WelcomeStripColor2 = System.Drawing.Color.Lavender
        Me.wpComponents.WelcomeStripMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.wpComponents.WelcomeStripWidth = 60
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToResizeRows = False
        Me.dg.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dg.BackgroundColor = System.Drawing.SystemColors.Window
        Me.dg.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dg.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dg.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dg.ColumnHeadersHeight = 30
        Me.dg.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colStock, Me.colPrice, Me.colWeight, Me.colLocked, Me.colShares, Me.colShareWeightage})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.HotTrack
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dg.DefaultCellStyle = DataGridViewCellStyle2
        Me.dg.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dg.Location = New System.Drawing.Point(15, 100)
        Me.dg.MultiSelect = False
        Me.dg.Name = "dg"
        Me.dg.RowHeadersVisible = False
        Me.dg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dg.Size = New System.Drawing.Size(611, 251)
        Me.dg.TabIndex = 0
        '
        'colStock
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colStock.DefaultCellStyle = DataGridViewCellStyle3
        Me.colStock.FillWeight = 280.0!
        Me.colStock.HeaderText = "Stock"
        Me.colStock.Name = "colStock"
        Me.colStock.ReadOnly = True
        '
        'colPrice
        '
        Me.colPrice.HeaderText = "Price"
        Me.colPrice.Name = "colPrice"
        Me.colPrice.ReadOnly = True
        '
        'colWeight
        '
        DataGridViewCellStyle5.Format = "N2"
        DataGridViewCellStyle5.NullValue = Nothing
        Me.colWeight.DefaultCellStyle = DataGridViewCellStyle5
        Me.colWeight.HeaderText = "Weight"
        Me.colWeight.Name = "colWeight"
        '
        'colLocked
        '
        Me.colLocked.FillWeight = 40.0!
        Me.colLocked.HeaderText = "Lock"
        Me.colLocked.Name = "colLocked"
        Me.colLocked.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colLocked.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colShares
        '
        DataGridViewCellStyle6.Format = "N0"
        DataGridViewCellStyle6.NullValue = Nothing
        Me.colShares.DefaultCellStyle = DataGridViewCellStyle6
        Me.colShares.FillWeight = 80.0!
        Me.colShares.HeaderText = "Shares"
        Me.colShares.Name = "colShares"
        Me.colShares.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colShareWeightage
        '
        DataGridViewCellStyle4.Format = "N2"
        Me.colShareWeightage.DefaultCellStyle = DataGridViewCellStyle4
        Me.colShareWeightage.FillWeight = 120.0!
        Me.colShareWeightage.HeaderText = "Share Weightage"
        Me.colShareWeightage.Name = "colShareWeightage"
        Me.colShareWeightage.ReadOnly = True
        '
        'cmbScrip
        '
        Me.cmbScrip.FormattingEnabled = True
        Me.cmbScrip.Location = New System.Drawing.Point(15, 48)
        Me.cmbScrip.Name = "cmbScrip"
        Me.cmbScrip.Size = New System.Drawing.Size(202, 21)
        Me.cmbScrip.TabIndex = 3
        '
        'lblMinInvestmentAmount
        '
        Me.lblMinInvestmentAmount.AutoSize = True
        Me.lblMinInvestmentAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinInvestmentAmount.Location = New System.Drawing.Point(636, 71)
        Me.lblMinInvestmentAmount.Name = "lblMinInvestmentAmount"
        Me.lblMinInvestmentAmount.Size = New System.Drawing.Size(0, 13)
        Me.lblMinInvestmentAmount.TabIndex = 8
        '
        'btnEquiWeight
        '
        Me.btnEquiWeight.Location = New System.Drawing.Point(632, 135)
        Me.btnEquiWeight.Name = "btnEquiWeight"
        Me.btnEquiWeight.Size = New System.Drawing.Size(158, 23)
        Me.btnEquiWeight.TabIndex = 1
        Me.btnEquiWeight.Text = "Make All Weigtages Equal"
        Me.btnEquiWeight.UseVisualStyleBackColor = True
        '
        'btnMarketCapWeighted
        '
        Me.btnMarketCapWeighted.Location = New System.Drawing.Point(635, 164)
        Me.btnMarketCapWeighted.Name = "btnMarketCapWeighted"
        Me.btnMarketCapWeighted.Size = New System.Drawing.Size(158, 23)
        Me.btnMarketCapWeighted.TabIndex = 2
        Me.btnMarketCapWeighted.Text = "Make Market Cap Weighted"
        Me.btnMarketCapWeighted.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(632, 106)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(154, 23)
        Me.btnDelete.TabIndex = 7
        Me.btnDelete.Text = "Delete Stock"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(636, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Min Investment Amount  ="
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(239, 48)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 6
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(636, 90)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Performance Chart = "
        '
        'wpInformation
        '
        Me.wpInformation.Controls.Add(Me.btnDeleteImage)
        Me.wpInformation.Controls.Add(Me.btnLoadImage)
        Me.wpInformation.Controls.Add(Me.pbImage)
        Me.wpInformation.Controls.Add(Me.TextBox5)
        Me.wpInformation.Controls.Add(Me.TextBox4)
        Me.wpInformation.Controls.Add(Me.TextBox3)
        Me.wpInformation.Controls.Add(Me.Label23)
        Me.wpInformation.Controls.Add(Me.Label18)
        Me.wpInformation.Controls.Add(Me.Label17)
        Me.wpInformation.Controls.Add(Me.Label16)
        Me.wpInformation.HeaderAreaHeight = 36
        Me.wpInformation.HeaderGlyphSIze = 24
        Me.wpInformation.HeaderTextPadding = 8
        Me.wpInformation.Location = New System.Drawing.Point(0, 0)
        Me.wpInformation.Name = "wpInformation"
        Me.wpInformation.Size = New System.Drawing.Size(805, 370)
        Me.wpInformation.Style = WizardPageStyle.Standard
        Me.wpInformation.TabIndex = 11
        Me.wpInformation.Title = "Information"
        Me.wpInformation.WelcomeGlyphLocation = New System.Drawing.Point(0, 0)
        Me.wpInformation.WelcomeGlyphSize = 164
        Me.wpInformation.WelcomeStripColor1 = System.Drawing.Color.LightSteelBlue
        Me.wpInformation.WelcomeStripColor2 = System.Drawing.Color.Lavender
        Me.wpInformation.WelcomeStripMode = System.Drawing.Drawing2D.LinearGradientMode.Horizontal
        Me.wpInformation.WelcomeStripWidth = 60
        '
        'btnDeleteImage
        '
        Me.btnDeleteImage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteImage.Location = New System.Drawing.Point(286, 240)
        Me.btnDeleteImage.Name = "btnDeleteImage"
        Me.btnDeleteImage.Size = New System.Drawing.Size(105, 23)
        Me.btnDeleteImage.TabIndex = 9
        Me.btnDeleteImage.Text = "Delete Image"
        Me.btnDeleteImage.UseVisualStyleBackColor = True
        '
        'btnLoadImage
        '
        Me.btnLoadImage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLoadImage.Location = New System.Drawing.Point(286, 211)
        Me.btnLoadImage.Name = "btnLoadImage"
        Me.btnLoadImage.Size = New System.Drawing.Size(105, 23)
        Me.btnLoadImage.TabIndex = 8
        Me.btnLoadImage.Text = "Load Image"
        Me.btnLoadImage.UseVisualStyleBackColor = True
        '
        'pbImage
        '
        Me.pbImage.BackColor = System.Drawing.SystemColors.Window
        Me.pbImage.Location = New System.Drawing.Point(152, 211)
        Me.pbImage.Name = "pbImage"
        Me.pbImage.Size = New System.Drawing.Size(64, 64)
        Me.pbImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbImage.TabIndex = 7
        Me.pbImage.TabStop = False
        '
        'TextBox5
        '
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Location = New System.Drawing.Point(152, 173)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(287, 20)
        Me.TextBox5.TabIndex = 6
        '
        'TextBox4
        '
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Location = New System.Drawing.Point(152, 140)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(287, 20)
        Me.TextBox4.TabIndex = 5
        '
        'TextBox3
        '
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Location = New System.Drawing.Point(152, 83)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(287, 44)
        Me.TextBox3.TabIndex = 4
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(110, 237)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(36, 13)
        Me.Label23.TabIndex = 3
        Me.Label23.Text = "Image"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(119, 176)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(27, 13)
        Me.Label18.TabIndex = 2
        Me.Label18.Text = "Link"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(106, 143)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(40, 13)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Theme"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(86, 86)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(60, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Description"
        '
        'frmPortfolioEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(805, 418)
        Me.Controls.Add(Me.Wizard1)
        Me.Name = "frmPortfolioEntry"
        Me.Text = "Portfolio Entry"
        Me.Wizard1.ResumeLayout(False)
        Me.wpComposition.ResumeLayout(False)
        Me.wpComposition.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.wpComponents.ResumeLayout(False)
        Me.wpComponents.PerformLayout()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.wpInformation.ResumeLayout(False)
        Me.wpInformation.PerformLayout()
        CType(Me.pbImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents btnEquiWeight As System.Windows.Forms.Button
    Friend WithEvents btnMarketCapWeighted As System.Windows.Forms.Button
    Friend WithEvents cmbScrip As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents colStock As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colWeight As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLocked As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents colShares As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colShareWeightage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblMinInvestmentAmount As System.Windows.Forms.Label
    Friend WithEvents Wizard1 As Wizard
    Friend WithEvents wpComponents As WizardPage
    Friend WithEvents wpSummary As WizardPage
    Friend WithEvents wpInformation As WizardPage
    Friend WithEvents wpComposition As WizardPage
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboWithBorder1 As ComboWithBorder
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents ComboWithBorder2 As ComboWithBorder
    Friend WithEvents ComboWithBorder3 As ComboWithBorder
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents NumbersOnlyPlaceholderTextBox1 As Rules.NumbersOnlyPlaceholderTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents NumbersOnlyPlaceholderTextBox5 As Rules.NumbersOnlyPlaceholderTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents NumbersOnlyPlaceholderTextBox4 As Rules.NumbersOnlyPlaceholderTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents NumbersOnlyPlaceholderTextBox3 As Rules.NumbersOnlyPlaceholderTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NumbersOnlyPlaceholderTextBox2 As Rules.NumbersOnlyPlaceholderTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents NumbersOnlyPlaceholderTextBox6 As Rules.NumbersOnlyPlaceholderTextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents NumbersOnlyPlaceholderTextBox7 As Rules.NumbersOnlyPlaceholderTextBox
    Friend WithEvents NumbersOnlyPlaceholderTextBox8 As Rules.NumbersOnlyPlaceholderTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents NumbersOnlyPlaceholderTextBox9 As Rules.NumbersOnlyPlaceholderTextBox
    Friend WithEvents NumbersOnlyPlaceholderTextBox10 As Rules.NumbersOnlyPlaceholderTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents NumbersOnlyPlaceholderTextBox11 As Rules.NumbersOnlyPlaceholderTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents pbImage As System.Windows.Forms.PictureBox
    Friend WithEvents btnDeleteImage As System.Windows.Forms.Button
    Friend WithEvents btnLoadImage As System.Windows.Forms.Button
End Class
