<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.lblTarget = New System.Windows.Forms.Label
        Me.lblDrunk = New System.Windows.Forms.Label
        Me.lblNext = New System.Windows.Forms.Label
        Me.cmdDrink = New System.Windows.Forms.Button
        Me.cmdEstimator = New System.Windows.Forms.Button
        Me.cmdGraph = New System.Windows.Forms.Button
        Me.cmdSettings = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtPIN = New System.Windows.Forms.TextBox
        Me.cmdPIN = New System.Windows.Forms.Button
        Me.wb = New Skybound.Gecko.GeckoWebBrowser
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTarget
        '
        Me.lblTarget.Font = New System.Drawing.Font("Verdana", 11.25!, System.Drawing.FontStyle.Bold)
        Me.lblTarget.Location = New System.Drawing.Point(12, 12)
        Me.lblTarget.Name = "lblTarget"
        Me.lblTarget.Size = New System.Drawing.Size(285, 40)
        Me.lblTarget.TabIndex = 0
        Me.lblTarget.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDrunk
        '
        Me.lblDrunk.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblDrunk.Location = New System.Drawing.Point(12, 56)
        Me.lblDrunk.Name = "lblDrunk"
        Me.lblDrunk.Size = New System.Drawing.Size(285, 40)
        Me.lblDrunk.TabIndex = 1
        Me.lblDrunk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblNext
        '
        Me.lblNext.Location = New System.Drawing.Point(12, 100)
        Me.lblNext.Name = "lblNext"
        Me.lblNext.Size = New System.Drawing.Size(285, 24)
        Me.lblNext.TabIndex = 2
        Me.lblNext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdDrink
        '
        Me.cmdDrink.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.cmdDrink.Location = New System.Drawing.Point(12, 130)
        Me.cmdDrink.Name = "cmdDrink"
        Me.cmdDrink.Size = New System.Drawing.Size(285, 50)
        Me.cmdDrink.TabIndex = 3
        Me.cmdDrink.Text = "I have had a drink"
        Me.cmdDrink.UseVisualStyleBackColor = True
        '
        'cmdEstimator
        '
        Me.cmdEstimator.Location = New System.Drawing.Point(12, 192)
        Me.cmdEstimator.Name = "cmdEstimator"
        Me.cmdEstimator.Size = New System.Drawing.Size(285, 28)
        Me.cmdEstimator.TabIndex = 4
        Me.cmdEstimator.Text = "Estimator..."
        Me.cmdEstimator.UseVisualStyleBackColor = True
        '
        'cmdGraph
        '
        Me.cmdGraph.Location = New System.Drawing.Point(12, 226)
        Me.cmdGraph.Name = "cmdGraph"
        Me.cmdGraph.Size = New System.Drawing.Size(285, 28)
        Me.cmdGraph.TabIndex = 5
        Me.cmdGraph.Text = "History Graph..."
        Me.cmdGraph.UseVisualStyleBackColor = True
        '
        'cmdSettings
        '
        Me.cmdSettings.Location = New System.Drawing.Point(12, 260)
        Me.cmdSettings.Name = "cmdSettings"
        Me.cmdSettings.Size = New System.Drawing.Size(285, 28)
        Me.cmdSettings.TabIndex = 6
        Me.cmdSettings.Text = "General Settings..."
        Me.cmdSettings.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtPIN)
        Me.GroupBox1.Controls.Add(Me.cmdPIN)
        Me.GroupBox1.Location = New System.Drawing.Point(330, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(290, 50)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Twitter PIN"
        Me.GroupBox1.Visible = False
        '
        'txtPIN
        '
        Me.txtPIN.Location = New System.Drawing.Point(6, 20)
        Me.txtPIN.Name = "txtPIN"
        Me.txtPIN.Size = New System.Drawing.Size(180, 20)
        Me.txtPIN.TabIndex = 0
        '
        'cmdPIN
        '
        Me.cmdPIN.Location = New System.Drawing.Point(192, 18)
        Me.cmdPIN.Name = "cmdPIN"
        Me.cmdPIN.Size = New System.Drawing.Size(90, 23)
        Me.cmdPIN.TabIndex = 1
        Me.cmdPIN.Text = "Apply PIN"
        Me.cmdPIN.UseVisualStyleBackColor = True
        '
        'wb
        '
        Me.wb.Location = New System.Drawing.Point(330, 62)
        Me.wb.Name = "wb"
        Me.wb.Size = New System.Drawing.Size(290, 226)
        Me.wb.TabIndex = 8
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 60000
        '
        'Form1
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(309, 300)
        Me.Controls.Add(Me.wb)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmdSettings)
        Me.Controls.Add(Me.cmdGraph)
        Me.Controls.Add(Me.cmdEstimator)
        Me.Controls.Add(Me.cmdDrink)
        Me.Controls.Add(Me.lblNext)
        Me.Controls.Add(Me.lblDrunk)
        Me.Controls.Add(Me.lblTarget)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "BRALALIX Drink Alarm"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTarget As System.Windows.Forms.Label
    Friend WithEvents lblDrunk As System.Windows.Forms.Label
    Friend WithEvents lblNext As System.Windows.Forms.Label
    Friend WithEvents cmdDrink As System.Windows.Forms.Button
    Friend WithEvents cmdEstimator As System.Windows.Forms.Button
    Friend WithEvents cmdGraph As System.Windows.Forms.Button
    Friend WithEvents cmdSettings As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPIN As System.Windows.Forms.TextBox
    Friend WithEvents cmdPIN As System.Windows.Forms.Button
    Friend WithEvents wb As Skybound.Gecko.GeckoWebBrowser
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
End Class
