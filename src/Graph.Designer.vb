<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Graph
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Graph))
        Me.ZedGraphControl1 = New ZedGraph.ZedGraphControl
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.radYear = New System.Windows.Forms.RadioButton
        Me.radMonth = New System.Windows.Forms.RadioButton
        Me.radWeek = New System.Windows.Forms.RadioButton
        Me.radToday = New System.Windows.Forms.RadioButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.radBoth = New System.Windows.Forms.RadioButton
        Me.radVolDrunk = New System.Windows.Forms.RadioButton
        Me.radTargetVol = New System.Windows.Forms.RadioButton
        Me.cmdClearHistory = New System.Windows.Forms.Button
        Me.pbFacebook = New System.Windows.Forms.PictureBox
        Me.pbTwitter = New System.Windows.Forms.PictureBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.pbFacebook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbTwitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ZedGraphControl1
        '
        Me.ZedGraphControl1.Location = New System.Drawing.Point(12, 9)
        Me.ZedGraphControl1.Name = "ZedGraphControl1"
        Me.ZedGraphControl1.ScrollGrace = 0
        Me.ZedGraphControl1.ScrollMaxX = 0
        Me.ZedGraphControl1.ScrollMaxY = 0
        Me.ZedGraphControl1.ScrollMaxY2 = 0
        Me.ZedGraphControl1.ScrollMinX = 0
        Me.ZedGraphControl1.ScrollMinY = 0
        Me.ZedGraphControl1.ScrollMinY2 = 0
        Me.ZedGraphControl1.Size = New System.Drawing.Size(705, 416)
        Me.ZedGraphControl1.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.radYear)
        Me.GroupBox1.Controls.Add(Me.radMonth)
        Me.GroupBox1.Controls.Add(Me.radWeek)
        Me.GroupBox1.Controls.Add(Me.radToday)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 431)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(294, 38)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Time"
        '
        'radYear
        '
        Me.radYear.AutoSize = True
        Me.radYear.Location = New System.Drawing.Point(214, 15)
        Me.radYear.Name = "radYear"
        Me.radYear.Size = New System.Drawing.Size(47, 17)
        Me.radYear.TabIndex = 3
        Me.radYear.TabStop = True
        Me.radYear.Text = "Year"
        Me.radYear.UseVisualStyleBackColor = True
        '
        'radMonth
        '
        Me.radMonth.AutoSize = True
        Me.radMonth.Location = New System.Drawing.Point(153, 15)
        Me.radMonth.Name = "radMonth"
        Me.radMonth.Size = New System.Drawing.Size(55, 17)
        Me.radMonth.TabIndex = 2
        Me.radMonth.TabStop = True
        Me.radMonth.Text = "Month"
        Me.radMonth.UseVisualStyleBackColor = True
        '
        'radWeek
        '
        Me.radWeek.AutoSize = True
        Me.radWeek.Location = New System.Drawing.Point(95, 15)
        Me.radWeek.Name = "radWeek"
        Me.radWeek.Size = New System.Drawing.Size(52, 17)
        Me.radWeek.TabIndex = 1
        Me.radWeek.TabStop = True
        Me.radWeek.Text = "Week"
        Me.radWeek.UseVisualStyleBackColor = True
        '
        'radToday
        '
        Me.radToday.AutoSize = True
        Me.radToday.Checked = True
        Me.radToday.Location = New System.Drawing.Point(34, 15)
        Me.radToday.Name = "radToday"
        Me.radToday.Size = New System.Drawing.Size(55, 17)
        Me.radToday.TabIndex = 0
        Me.radToday.TabStop = True
        Me.radToday.Text = "Today"
        Me.radToday.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.radBoth)
        Me.GroupBox2.Controls.Add(Me.radVolDrunk)
        Me.GroupBox2.Controls.Add(Me.radTargetVol)
        Me.GroupBox2.Location = New System.Drawing.Point(312, 431)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(294, 38)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Axis Options"
        '
        'radBoth
        '
        Me.radBoth.AutoSize = True
        Me.radBoth.Checked = True
        Me.radBoth.Location = New System.Drawing.Point(230, 15)
        Me.radBoth.Name = "radBoth"
        Me.radBoth.Size = New System.Drawing.Size(47, 17)
        Me.radBoth.TabIndex = 3
        Me.radBoth.TabStop = True
        Me.radBoth.Text = "Both"
        Me.radBoth.UseVisualStyleBackColor = True
        '
        'radVolDrunk
        '
        Me.radVolDrunk.AutoSize = True
        Me.radVolDrunk.Location = New System.Drawing.Point(9, 15)
        Me.radVolDrunk.Name = "radVolDrunk"
        Me.radVolDrunk.Size = New System.Drawing.Size(90, 17)
        Me.radVolDrunk.TabIndex = 2
        Me.radVolDrunk.Text = "Volume Drunk"
        Me.radVolDrunk.UseVisualStyleBackColor = True
        '
        'radTargetVol
        '
        Me.radTargetVol.AutoSize = True
        Me.radTargetVol.Location = New System.Drawing.Point(117, 15)
        Me.radTargetVol.Name = "radTargetVol"
        Me.radTargetVol.Size = New System.Drawing.Size(94, 17)
        Me.radTargetVol.TabIndex = 0
        Me.radTargetVol.Text = "Target Volume"
        Me.radTargetVol.UseVisualStyleBackColor = True
        '
        'cmdClearHistory
        '
        Me.cmdClearHistory.Location = New System.Drawing.Point(612, 441)
        Me.cmdClearHistory.Name = "cmdClearHistory"
        Me.cmdClearHistory.Size = New System.Drawing.Size(95, 23)
        Me.cmdClearHistory.TabIndex = 15
        Me.cmdClearHistory.Text = "Clear History"
        Me.cmdClearHistory.UseVisualStyleBackColor = True
        '
        'pbFacebook
        '
        Me.pbFacebook.BackColor = System.Drawing.Color.Transparent
        Me.pbFacebook.Image = CType(resources.GetObject("pbFacebook.Image"), System.Drawing.Image)
        Me.pbFacebook.Location = New System.Drawing.Point(12, 12)
        Me.pbFacebook.Name = "pbFacebook"
        Me.pbFacebook.Size = New System.Drawing.Size(35, 35)
        Me.pbFacebook.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbFacebook.TabIndex = 17
        Me.pbFacebook.TabStop = False
        '
        'pbTwitter
        '
        Me.pbTwitter.BackColor = System.Drawing.Color.Transparent
        Me.pbTwitter.Image = CType(resources.GetObject("pbTwitter.Image"), System.Drawing.Image)
        Me.pbTwitter.Location = New System.Drawing.Point(655, 12)
        Me.pbTwitter.Name = "pbTwitter"
        Me.pbTwitter.Size = New System.Drawing.Size(35, 35)
        Me.pbTwitter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pbTwitter.TabIndex = 16
        Me.pbTwitter.TabStop = False
        '
        'Graph
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(729, 479)
        Me.Controls.Add(Me.pbFacebook)
        Me.Controls.Add(Me.pbTwitter)
        Me.Controls.Add(Me.cmdClearHistory)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ZedGraphControl1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Graph"
        Me.Text = "Graphs"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.pbFacebook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbTwitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ZedGraphControl1 As ZedGraph.ZedGraphControl
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radYear As System.Windows.Forms.RadioButton
    Friend WithEvents radMonth As System.Windows.Forms.RadioButton
    Friend WithEvents radWeek As System.Windows.Forms.RadioButton
    Friend WithEvents radToday As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents radBoth As System.Windows.Forms.RadioButton
    Friend WithEvents radVolDrunk As System.Windows.Forms.RadioButton
    Friend WithEvents radTargetVol As System.Windows.Forms.RadioButton
    Friend WithEvents cmdClearHistory As System.Windows.Forms.Button
    Friend WithEvents pbFacebook As System.Windows.Forms.PictureBox
    Friend WithEvents pbTwitter As System.Windows.Forms.PictureBox
End Class
