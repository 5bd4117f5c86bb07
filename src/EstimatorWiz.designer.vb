<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EstimatorWiz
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
        Me.components = New System.ComponentModel.Container
        Dim GBlendItems1 As gLabel.cBlendItems = New gLabel.cBlendItems
        Dim GBlendItems2 As gLabel.cBlendItems = New gLabel.cBlendItems
        Dim GBlendItems3 As gLabel.cBlendItems = New gLabel.cBlendItems
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EstimatorWiz))
        Me.cmdNext = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtWeightLbs = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtWeightSt = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtWeightKg = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdPrevious = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.radExerciseMins120 = New System.Windows.Forms.RadioButton
        Me.radExerciseMins90 = New System.Windows.Forms.RadioButton
        Me.radExerciseMins60 = New System.Windows.Forms.RadioButton
        Me.radExerciseMins30 = New System.Windows.Forms.RadioButton
        Me.radExerciseMins0 = New System.Windows.Forms.RadioButton
        Me.cboExercise = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.txtHours = New System.Windows.Forms.NumericUpDown
        Me.txtHours1 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.lblTargetHours = New gLabel.gLabel
        Me.lblTargetVessels = New gLabel.gLabel
        Me.lblTarget = New gLabel.gLabel
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Label18 = New System.Windows.Forms.Label
        Me.pbTwitter = New System.Windows.Forms.PictureBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.pbFacebook = New System.Windows.Forms.PictureBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.cboVessels = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.imlVessels = New System.Windows.Forms.ImageList(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.txtHours, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.pbTwitter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbFacebook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdNext
        '
        Me.cmdNext.Location = New System.Drawing.Point(232, 371)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(75, 23)
        Me.cmdNext.TabIndex = 0
        Me.cmdNext.Text = "Next"
        Me.cmdNext.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(5, 408)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(304, 35)
        Me.PictureBox1.TabIndex = 18
        Me.PictureBox1.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtWeightLbs)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtWeightSt)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.txtWeightKg)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(321, 350)
        Me.Panel1.TabIndex = 19
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(267, 122)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(29, 16)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "lbs"
        '
        'txtWeightLbs
        '
        Me.txtWeightLbs.Location = New System.Drawing.Point(165, 120)
        Me.txtWeightLbs.Name = "txtWeightLbs"
        Me.txtWeightLbs.Size = New System.Drawing.Size(100, 21)
        Me.txtWeightLbs.TabIndex = 24
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(139, 122)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(22, 16)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "st"
        '
        'txtWeightSt
        '
        Me.txtWeightSt.Location = New System.Drawing.Point(37, 120)
        Me.txtWeightSt.Name = "txtWeightSt"
        Me.txtWeightSt.Size = New System.Drawing.Size(100, 21)
        Me.txtWeightSt.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(155, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(23, 16)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "or"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(205, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 16)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "kg"
        '
        'txtWeightKg
        '
        Me.txtWeightKg.Location = New System.Drawing.Point(103, 66)
        Me.txtWeightKg.Name = "txtWeightKg"
        Me.txtWeightKg.Size = New System.Drawing.Size(100, 21)
        Me.txtWeightKg.TabIndex = 19
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(46, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(241, 23)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "What is your weight?"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdPrevious
        '
        Me.cmdPrevious.Location = New System.Drawing.Point(12, 371)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(75, 23)
        Me.cmdPrevious.TabIndex = 20
        Me.cmdPrevious.Text = "Previous"
        Me.cmdPrevious.UseVisualStyleBackColor = True
        Me.cmdPrevious.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Transparent
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Controls.Add(Me.cboExercise)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Location = New System.Drawing.Point(320, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(321, 350)
        Me.Panel2.TabIndex = 27
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.radExerciseMins120)
        Me.GroupBox1.Controls.Add(Me.radExerciseMins90)
        Me.GroupBox1.Controls.Add(Me.radExerciseMins60)
        Me.GroupBox1.Controls.Add(Me.radExerciseMins30)
        Me.GroupBox1.Controls.Add(Me.radExerciseMins0)
        Me.GroupBox1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(57, 236)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(212, 50)
        Me.GroupBox1.TabIndex = 26
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "How many minutes"
        '
        'radExerciseMins120
        '
        Me.radExerciseMins120.AutoSize = True
        Me.radExerciseMins120.Location = New System.Drawing.Point(162, 20)
        Me.radExerciseMins120.Name = "radExerciseMins120"
        Me.radExerciseMins120.Size = New System.Drawing.Size(46, 17)
        Me.radExerciseMins120.TabIndex = 27
        Me.radExerciseMins120.Text = "120"
        Me.radExerciseMins120.UseVisualStyleBackColor = True
        '
        'radExerciseMins90
        '
        Me.radExerciseMins90.AutoSize = True
        Me.radExerciseMins90.Location = New System.Drawing.Point(123, 20)
        Me.radExerciseMins90.Name = "radExerciseMins90"
        Me.radExerciseMins90.Size = New System.Drawing.Size(39, 17)
        Me.radExerciseMins90.TabIndex = 26
        Me.radExerciseMins90.Text = "90"
        Me.radExerciseMins90.UseVisualStyleBackColor = True
        '
        'radExerciseMins60
        '
        Me.radExerciseMins60.AutoSize = True
        Me.radExerciseMins60.Location = New System.Drawing.Point(84, 20)
        Me.radExerciseMins60.Name = "radExerciseMins60"
        Me.radExerciseMins60.Size = New System.Drawing.Size(39, 17)
        Me.radExerciseMins60.TabIndex = 25
        Me.radExerciseMins60.Text = "60"
        Me.radExerciseMins60.UseVisualStyleBackColor = True
        '
        'radExerciseMins30
        '
        Me.radExerciseMins30.AutoSize = True
        Me.radExerciseMins30.Location = New System.Drawing.Point(45, 20)
        Me.radExerciseMins30.Name = "radExerciseMins30"
        Me.radExerciseMins30.Size = New System.Drawing.Size(39, 17)
        Me.radExerciseMins30.TabIndex = 24
        Me.radExerciseMins30.Text = "30"
        Me.radExerciseMins30.UseVisualStyleBackColor = True
        '
        'radExerciseMins0
        '
        Me.radExerciseMins0.AutoSize = True
        Me.radExerciseMins0.Checked = True
        Me.radExerciseMins0.Location = New System.Drawing.Point(13, 20)
        Me.radExerciseMins0.Name = "radExerciseMins0"
        Me.radExerciseMins0.Size = New System.Drawing.Size(32, 17)
        Me.radExerciseMins0.TabIndex = 23
        Me.radExerciseMins0.TabStop = True
        Me.radExerciseMins0.Text = "0"
        Me.radExerciseMins0.UseVisualStyleBackColor = True
        '
        'cboExercise
        '
        Me.cboExercise.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboExercise.FormattingEnabled = True
        Me.cboExercise.Items.AddRange(New Object() {"No", "Yes"})
        Me.cboExercise.Location = New System.Drawing.Point(130, 66)
        Me.cboExercise.Name = "cboExercise"
        Me.cboExercise.Size = New System.Drawing.Size(64, 21)
        Me.cboExercise.TabIndex = 25
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(38, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(250, 54)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Will you be doing any exercise today?"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(122, 371)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 28
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.Button2)
        Me.Panel3.Controls.Add(Me.Button1)
        Me.Panel3.Controls.Add(Me.txtHours)
        Me.Panel3.Controls.Add(Me.txtHours1)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.Label7)
        Me.Panel3.Location = New System.Drawing.Point(647, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(321, 350)
        Me.Panel3.TabIndex = 29
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(203, 164)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(22, 22)
        Me.Button2.TabIndex = 49
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.WhiteSmoke
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(96, 164)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(22, 22)
        Me.Button1.TabIndex = 48
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txtHours
        '
        Me.txtHours.Location = New System.Drawing.Point(121, 165)
        Me.txtHours.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.txtHours.Name = "txtHours"
        Me.txtHours.Size = New System.Drawing.Size(79, 21)
        Me.txtHours.TabIndex = 41
        '
        'txtHours1
        '
        Me.txtHours1.Location = New System.Drawing.Point(54, 117)
        Me.txtHours1.Name = "txtHours1"
        Me.txtHours1.Size = New System.Drawing.Size(100, 21)
        Me.txtHours1.TabIndex = 26
        Me.txtHours1.Visible = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(29, 58)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(262, 26)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "Eg. Average working day is 8 hours"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(7, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(311, 54)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Set time period to monitor your total water intake"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Controls.Add(Me.lblTargetHours)
        Me.Panel5.Controls.Add(Me.lblTargetVessels)
        Me.Panel5.Controls.Add(Me.lblTarget)
        Me.Panel5.Controls.Add(Me.Label15)
        Me.Panel5.Controls.Add(Me.Label12)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Location = New System.Drawing.Point(877, 356)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(321, 350)
        Me.Panel5.TabIndex = 35
        '
        'lblTargetHours
        '
        Me.lblTargetHours.BackColor = System.Drawing.Color.Transparent
        Me.lblTargetHours.BorderWidth = 1.0!
        Me.lblTargetHours.FeatherState = False
        Me.lblTargetHours.FillType = gLabel.gLabel.eFillType.Linear
        Me.lblTargetHours.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.lblTargetHours.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblTargetHours.ForeColor = System.Drawing.Color.Black
        GBlendItems1.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))}
        GBlendItems1.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.lblTargetHours.ForeColorBlend = GBlendItems1
        Me.lblTargetHours.Glow = 3
        Me.lblTargetHours.GlowColor = System.Drawing.Color.White
        Me.lblTargetHours.Location = New System.Drawing.Point(3, 208)
        Me.lblTargetHours.MouseOver = False
        Me.lblTargetHours.Name = "lblTargetHours"
        Me.lblTargetHours.PulseSpeed = 25
        Me.lblTargetHours.Size = New System.Drawing.Size(311, 21)
        Me.lblTargetHours.TabIndex = 32
        Me.lblTargetHours.Text = "over 8 hours"
        Me.lblTargetHours.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTargetVessels
        '
        Me.lblTargetVessels.BackColor = System.Drawing.Color.Transparent
        Me.lblTargetVessels.BorderWidth = 1.0!
        Me.lblTargetVessels.FeatherState = False
        Me.lblTargetVessels.FillType = gLabel.gLabel.eFillType.Linear
        Me.lblTargetVessels.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.lblTargetVessels.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblTargetVessels.ForeColor = System.Drawing.Color.Black
        GBlendItems2.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))}
        GBlendItems2.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.lblTargetVessels.ForeColorBlend = GBlendItems2
        Me.lblTargetVessels.Glow = 3
        Me.lblTargetVessels.GlowColor = System.Drawing.Color.White
        Me.lblTargetVessels.Location = New System.Drawing.Point(3, 160)
        Me.lblTargetVessels.MouseOver = False
        Me.lblTargetVessels.Name = "lblTargetVessels"
        Me.lblTargetVessels.PulseSpeed = 25
        Me.lblTargetVessels.Size = New System.Drawing.Size(311, 21)
        Me.lblTargetVessels.TabIndex = 31
        Me.lblTargetVessels.Text = "0 Small Glasses"
        Me.lblTargetVessels.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTarget
        '
        Me.lblTarget.BackColor = System.Drawing.Color.Transparent
        Me.lblTarget.BorderWidth = 1.0!
        Me.lblTarget.FeatherState = False
        Me.lblTarget.FillType = gLabel.gLabel.eFillType.Linear
        Me.lblTarget.FillTypeLinear = System.Drawing.Drawing2D.LinearGradientMode.Vertical
        Me.lblTarget.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.lblTarget.ForeColor = System.Drawing.Color.Black
        GBlendItems3.iColor = New System.Drawing.Color() {System.Drawing.Color.AliceBlue, System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))}
        GBlendItems3.iPoint = New Single() {0.0!, 0.5!, 1.0!}
        Me.lblTarget.ForeColorBlend = GBlendItems3
        Me.lblTarget.Glow = 3
        Me.lblTarget.GlowColor = System.Drawing.Color.White
        Me.lblTarget.Location = New System.Drawing.Point(1, 89)
        Me.lblTarget.MouseOver = False
        Me.lblTarget.Name = "lblTarget"
        Me.lblTarget.PulseSpeed = 25
        Me.lblTarget.Size = New System.Drawing.Size(311, 21)
        Me.lblTarget.TabIndex = 30
        Me.lblTarget.Text = "0.0 litres"
        Me.lblTarget.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label15.Location = New System.Drawing.Point(0, 285)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(302, 44)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "Click save to use these estimates or click next to connect with Twitter and/or Fac" & _
            "ebook"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(144, 128)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 16)
        Me.Label12.TabIndex = 26
        Me.Label12.Text = "or"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(7, 9)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(311, 54)
        Me.Label9.TabIndex = 24
        Me.Label9.Text = "You should aim to drink approximately"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Transparent
        Me.Panel6.Controls.Add(Me.Label18)
        Me.Panel6.Controls.Add(Me.pbTwitter)
        Me.Panel6.Controls.Add(Me.Label19)
        Me.Panel6.Controls.Add(Me.Label17)
        Me.Panel6.Controls.Add(Me.pbFacebook)
        Me.Panel6.Controls.Add(Me.Label16)
        Me.Panel6.Location = New System.Drawing.Point(679, 371)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(338, 350)
        Me.Panel6.TabIndex = 39
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label18.Location = New System.Drawing.Point(113, 162)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(192, 51)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "Setup your Twitter options to share progress with your friends."
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pbTwitter
        '
        Me.pbTwitter.Image = CType(resources.GetObject("pbTwitter.Image"), System.Drawing.Image)
        Me.pbTwitter.Location = New System.Drawing.Point(16, 132)
        Me.pbTwitter.Name = "pbTwitter"
        Me.pbTwitter.Size = New System.Drawing.Size(91, 91)
        Me.pbTwitter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbTwitter.TabIndex = 32
        Me.pbTwitter.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(113, 139)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(158, 16)
        Me.Label19.TabIndex = 31
        Me.Label19.Text = "Connect with Twitter"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label17.Location = New System.Drawing.Point(113, 53)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(213, 44)
        Me.Label17.TabIndex = 30
        Me.Label17.Text = "Setup your Facebook options to share progress with your friends."
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pbFacebook
        '
        Me.pbFacebook.Image = CType(resources.GetObject("pbFacebook.Image"), System.Drawing.Image)
        Me.pbFacebook.Location = New System.Drawing.Point(16, 23)
        Me.pbFacebook.Name = "pbFacebook"
        Me.pbFacebook.Size = New System.Drawing.Size(91, 91)
        Me.pbFacebook.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbFacebook.TabIndex = 27
        Me.pbFacebook.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(113, 30)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(177, 16)
        Me.Label16.TabIndex = 26
        Me.Label16.Text = "Connect with Facebook"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.PictureBox2)
        Me.Panel4.Controls.Add(Me.cboVessels)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Location = New System.Drawing.Point(1005, 51)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(321, 350)
        Me.Panel4.TabIndex = 30
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(71, 157)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(180, 180)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 26
        Me.PictureBox2.TabStop = False
        '
        'cboVessels
        '
        Me.cboVessels.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVessels.FormattingEnabled = True
        Me.cboVessels.Items.AddRange(New Object() {"Small Glass (8oz)", "Cup (9oz)", "1/2 Pint Glass (10oz)", "Runners Bottle (300ml)", "Small Bottled Water (500ml)", "Pint Glass (20oz)", "Bike Bottle (750ml)", "Sports Bottle (1 litre)"})
        Me.cboVessels.Location = New System.Drawing.Point(67, 148)
        Me.cboVessels.Name = "cboVessels"
        Me.cboVessels.Size = New System.Drawing.Size(187, 21)
        Me.cboVessels.TabIndex = 25
        Me.cboVessels.Visible = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(7, 9)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(311, 54)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "How will you be drinking your water?"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'imlVessels
        '
        Me.imlVessels.ImageStream = CType(resources.GetObject("imlVessels.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imlVessels.TransparentColor = System.Drawing.Color.Transparent
        Me.imlVessels.Images.SetKeyName(0, "cupsmallglass.png")
        Me.imlVessels.Images.SetKeyName(1, "cup.png")
        Me.imlVessels.Images.SetKeyName(2, "halfpintglass.png")
        Me.imlVessels.Images.SetKeyName(3, "runnersbottle.png")
        Me.imlVessels.Images.SetKeyName(4, "smallbottledwater.png")
        Me.imlVessels.Images.SetKeyName(5, "pintglass.png")
        Me.imlVessels.Images.SetKeyName(6, "bikebottle.png")
        Me.imlVessels.Images.SetKeyName(7, "sportsbottle.png")
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "cupsmallglass.png")
        Me.ImageList1.Images.SetKeyName(1, "cup.png")
        Me.ImageList1.Images.SetKeyName(2, "halfpintglass.png")
        Me.ImageList1.Images.SetKeyName(3, "runnersbottle.png")
        Me.ImageList1.Images.SetKeyName(4, "smallbottledwater.png")
        Me.ImageList1.Images.SetKeyName(5, "pintglass.png")
        Me.ImageList1.Images.SetKeyName(6, "bikebottle.png")
        Me.ImageList1.Images.SetKeyName(7, "sportsbottle.png")
        '
        'EstimatorWiz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1284, 446)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.cmdPrevious)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cmdNext)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "EstimatorWiz"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Estimator"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.txtHours, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.pbTwitter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbFacebook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtWeightLbs As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtWeightSt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtWeightKg As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdPrevious As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radExerciseMins120 As System.Windows.Forms.RadioButton
    Friend WithEvents radExerciseMins90 As System.Windows.Forms.RadioButton
    Friend WithEvents radExerciseMins60 As System.Windows.Forms.RadioButton
    Friend WithEvents radExerciseMins30 As System.Windows.Forms.RadioButton
    Friend WithEvents radExerciseMins0 As System.Windows.Forms.RadioButton
    Friend WithEvents cboExercise As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtHours1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cboVessels As System.Windows.Forms.ComboBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents pbTwitter As System.Windows.Forms.PictureBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents pbFacebook As System.Windows.Forms.PictureBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents txtHours As System.Windows.Forms.NumericUpDown
    Friend WithEvents imlVessels As System.Windows.Forms.ImageList
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTargetHours As gLabel.gLabel
    Friend WithEvents lblTargetVessels As gLabel.gLabel
    Friend WithEvents lblTarget As gLabel.gLabel
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
