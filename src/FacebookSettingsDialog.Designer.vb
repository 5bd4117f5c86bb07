<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FacebookSettingsDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FacebookSettingsDialog))
        Me.chkUseFB = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.Label17 = New System.Windows.Forms.Label
        Me.pbFacebook = New System.Windows.Forms.PictureBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.chkUpdateAfterDrink = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkUpdateWhenTargetMet = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkWeeklyUpdate = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkMonthlyUpdate = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        CType(Me.pbFacebook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkUseFB
        '
        Me.chkUseFB.AutoSize = True
        Me.chkUseFB.Location = New System.Drawing.Point(242, 113)
        Me.chkUseFB.Name = "chkUseFB"
        Me.chkUseFB.Size = New System.Drawing.Size(15, 14)
        Me.chkUseFB.TabIndex = 21
        Me.chkUseFB.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 111)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(117, 16)
        Me.Label6.TabIndex = 20
        Me.Label6.Text = "Use Facebook?"
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(182, 280)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 27
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.Location = New System.Drawing.Point(66, 280)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 26
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label17.Location = New System.Drawing.Point(102, 42)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(213, 44)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "Setup your Facebook options to share progress with your friends."
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pbFacebook
        '
        Me.pbFacebook.BackColor = System.Drawing.Color.Transparent
        Me.pbFacebook.Image = CType(resources.GetObject("pbFacebook.Image"), System.Drawing.Image)
        Me.pbFacebook.Location = New System.Drawing.Point(5, 12)
        Me.pbFacebook.Name = "pbFacebook"
        Me.pbFacebook.Size = New System.Drawing.Size(91, 91)
        Me.pbFacebook.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbFacebook.TabIndex = 32
        Me.pbFacebook.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(102, 19)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(177, 16)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "Connect with Facebook"
        '
        'chkUpdateAfterDrink
        '
        Me.chkUpdateAfterDrink.AutoSize = True
        Me.chkUpdateAfterDrink.Location = New System.Drawing.Point(242, 146)
        Me.chkUpdateAfterDrink.Name = "chkUpdateAfterDrink"
        Me.chkUpdateAfterDrink.Size = New System.Drawing.Size(15, 14)
        Me.chkUpdateAfterDrink.TabIndex = 35
        Me.chkUpdateAfterDrink.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 145)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(190, 16)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Update after every drink:"
        '
        'chkUpdateWhenTargetMet
        '
        Me.chkUpdateWhenTargetMet.AutoSize = True
        Me.chkUpdateWhenTargetMet.Location = New System.Drawing.Point(242, 179)
        Me.chkUpdateWhenTargetMet.Name = "chkUpdateWhenTargetMet"
        Me.chkUpdateWhenTargetMet.Size = New System.Drawing.Size(15, 14)
        Me.chkUpdateWhenTargetMet.TabIndex = 37
        Me.chkUpdateWhenTargetMet.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 179)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(190, 16)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "Update when target met:"
        '
        'chkWeeklyUpdate
        '
        Me.chkWeeklyUpdate.AutoSize = True
        Me.chkWeeklyUpdate.Location = New System.Drawing.Point(242, 212)
        Me.chkWeeklyUpdate.Name = "chkWeeklyUpdate"
        Me.chkWeeklyUpdate.Size = New System.Drawing.Size(15, 14)
        Me.chkWeeklyUpdate.TabIndex = 39
        Me.chkWeeklyUpdate.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 213)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(121, 16)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Weekly update:"
        '
        'chkMonthlyUpdate
        '
        Me.chkMonthlyUpdate.AutoSize = True
        Me.chkMonthlyUpdate.Location = New System.Drawing.Point(242, 245)
        Me.chkMonthlyUpdate.Name = "chkMonthlyUpdate"
        Me.chkMonthlyUpdate.Size = New System.Drawing.Size(15, 14)
        Me.chkMonthlyUpdate.TabIndex = 41
        Me.chkMonthlyUpdate.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 247)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(126, 16)
        Me.Label4.TabIndex = 40
        Me.Label4.Text = "Monthly update:"
        '
        'FacebookSettingsDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(314, 315)
        Me.Controls.Add(Me.chkMonthlyUpdate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.chkWeeklyUpdate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chkUpdateWhenTargetMet)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkUpdateAfterDrink)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.pbFacebook)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.chkUseFB)
        Me.Controls.Add(Me.Label6)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FacebookSettingsDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Facebook Settings"
        CType(Me.pbFacebook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkUseFB As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents pbFacebook As System.Windows.Forms.PictureBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkUpdateAfterDrink As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkUpdateWhenTargetMet As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkWeeklyUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkMonthlyUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
