<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReviewLesionHistory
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReviewLesionHistory))
        Me.grpReviewData = New System.Windows.Forms.GroupBox()
        Me.grpLesionPresent = New System.Windows.Forms.GroupBox()
        Me.rbLesionPresentNo = New System.Windows.Forms.RadioButton()
        Me.rbLesionPresentYes = New System.Windows.Forms.RadioButton()
        Me.groupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtNotTreatedWhy = New System.Windows.Forms.TextBox()
        Me.groupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtInTreatmentArm = New System.Windows.Forms.TextBox()
        Me.groupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtClinicalImpression = New System.Windows.Forms.TextBox()
        Me.groupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtPosition = New System.Windows.Forms.TextBox()
        Me.groupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtOctant = New System.Windows.Forms.TextBox()
        Me.grpLesionID = New System.Windows.Forms.GroupBox()
        Me.txtLesionID = New System.Windows.Forms.TextBox()
        Me.SOACHistory = New SOAnnotationChartControl.SOAnnotationChartControl()
        Me.grpInstructions = New System.Windows.Forms.GroupBox()
        Me.txtInstructions = New System.Windows.Forms.TextBox()
        Me.grpReviewData.SuspendLayout()
        Me.grpLesionPresent.SuspendLayout()
        Me.groupBox6.SuspendLayout()
        Me.groupBox5.SuspendLayout()
        Me.groupBox4.SuspendLayout()
        Me.groupBox3.SuspendLayout()
        Me.groupBox2.SuspendLayout()
        Me.grpLesionID.SuspendLayout()
        Me.grpInstructions.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpReviewData
        '
        Me.grpReviewData.Controls.Add(Me.grpLesionPresent)
        Me.grpReviewData.Controls.Add(Me.groupBox6)
        Me.grpReviewData.Controls.Add(Me.groupBox5)
        Me.grpReviewData.Controls.Add(Me.groupBox4)
        Me.grpReviewData.Controls.Add(Me.groupBox3)
        Me.grpReviewData.Controls.Add(Me.groupBox2)
        Me.grpReviewData.Controls.Add(Me.grpLesionID)
        Me.grpReviewData.Location = New System.Drawing.Point(11, 1296)
        Me.grpReviewData.Name = "grpReviewData"
        Me.grpReviewData.Size = New System.Drawing.Size(923, 112)
        Me.grpReviewData.TabIndex = 2
        Me.grpReviewData.TabStop = False
        Me.grpReviewData.Text = "Review Lesion: X"
        '
        'grpLesionPresent
        '
        Me.grpLesionPresent.Controls.Add(Me.rbLesionPresentNo)
        Me.grpLesionPresent.Controls.Add(Me.rbLesionPresentYes)
        Me.grpLesionPresent.Location = New System.Drawing.Point(11, 19)
        Me.grpLesionPresent.Name = "grpLesionPresent"
        Me.grpLesionPresent.Size = New System.Drawing.Size(111, 84)
        Me.grpLesionPresent.TabIndex = 14
        Me.grpLesionPresent.TabStop = False
        Me.grpLesionPresent.Text = "Lesion Present?"
        '
        'rbLesionPresentNo
        '
        Me.rbLesionPresentNo.AutoSize = True
        Me.rbLesionPresentNo.Location = New System.Drawing.Point(28, 39)
        Me.rbLesionPresentNo.Name = "rbLesionPresentNo"
        Me.rbLesionPresentNo.Size = New System.Drawing.Size(39, 17)
        Me.rbLesionPresentNo.TabIndex = 1
        Me.rbLesionPresentNo.TabStop = True
        Me.rbLesionPresentNo.Text = "No"
        Me.rbLesionPresentNo.UseVisualStyleBackColor = True
        '
        'rbLesionPresentYes
        '
        Me.rbLesionPresentYes.AutoSize = True
        Me.rbLesionPresentYes.Location = New System.Drawing.Point(28, 16)
        Me.rbLesionPresentYes.Name = "rbLesionPresentYes"
        Me.rbLesionPresentYes.Size = New System.Drawing.Size(43, 17)
        Me.rbLesionPresentYes.TabIndex = 0
        Me.rbLesionPresentYes.TabStop = True
        Me.rbLesionPresentYes.Text = "Yes"
        Me.rbLesionPresentYes.UseVisualStyleBackColor = True
        '
        'groupBox6
        '
        Me.groupBox6.Controls.Add(Me.txtNotTreatedWhy)
        Me.groupBox6.Location = New System.Drawing.Point(698, 19)
        Me.groupBox6.Name = "groupBox6"
        Me.groupBox6.Size = New System.Drawing.Size(217, 84)
        Me.groupBox6.TabIndex = 13
        Me.groupBox6.TabStop = False
        Me.groupBox6.Text = "If not treated, why?"
        '
        'txtNotTreatedWhy
        '
        Me.txtNotTreatedWhy.BackColor = System.Drawing.SystemColors.Window
        Me.txtNotTreatedWhy.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNotTreatedWhy.Location = New System.Drawing.Point(6, 19)
        Me.txtNotTreatedWhy.Multiline = True
        Me.txtNotTreatedWhy.Name = "txtNotTreatedWhy"
        Me.txtNotTreatedWhy.ReadOnly = True
        Me.txtNotTreatedWhy.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotTreatedWhy.Size = New System.Drawing.Size(205, 59)
        Me.txtNotTreatedWhy.TabIndex = 0
        '
        'groupBox5
        '
        Me.groupBox5.Controls.Add(Me.txtInTreatmentArm)
        Me.groupBox5.Location = New System.Drawing.Point(605, 19)
        Me.groupBox5.Name = "groupBox5"
        Me.groupBox5.Size = New System.Drawing.Size(87, 84)
        Me.groupBox5.TabIndex = 12
        Me.groupBox5.TabStop = False
        Me.groupBox5.Text = "Treated?"
        '
        'txtInTreatmentArm
        '
        Me.txtInTreatmentArm.BackColor = System.Drawing.SystemColors.Window
        Me.txtInTreatmentArm.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtInTreatmentArm.Location = New System.Drawing.Point(16, 19)
        Me.txtInTreatmentArm.Name = "txtInTreatmentArm"
        Me.txtInTreatmentArm.ReadOnly = True
        Me.txtInTreatmentArm.Size = New System.Drawing.Size(54, 13)
        Me.txtInTreatmentArm.TabIndex = 0
        '
        'groupBox4
        '
        Me.groupBox4.Controls.Add(Me.txtClinicalImpression)
        Me.groupBox4.Location = New System.Drawing.Point(382, 19)
        Me.groupBox4.Name = "groupBox4"
        Me.groupBox4.Size = New System.Drawing.Size(217, 84)
        Me.groupBox4.TabIndex = 10
        Me.groupBox4.TabStop = False
        Me.groupBox4.Text = "Clinical Impressions"
        '
        'txtClinicalImpression
        '
        Me.txtClinicalImpression.BackColor = System.Drawing.SystemColors.Window
        Me.txtClinicalImpression.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtClinicalImpression.Location = New System.Drawing.Point(6, 19)
        Me.txtClinicalImpression.Multiline = True
        Me.txtClinicalImpression.Name = "txtClinicalImpression"
        Me.txtClinicalImpression.ReadOnly = True
        Me.txtClinicalImpression.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtClinicalImpression.Size = New System.Drawing.Size(205, 59)
        Me.txtClinicalImpression.TabIndex = 0
        '
        'groupBox3
        '
        Me.groupBox3.Controls.Add(Me.txtPosition)
        Me.groupBox3.Location = New System.Drawing.Point(269, 19)
        Me.groupBox3.Name = "groupBox3"
        Me.groupBox3.Size = New System.Drawing.Size(107, 84)
        Me.groupBox3.TabIndex = 9
        Me.groupBox3.TabStop = False
        Me.groupBox3.Text = "Location/Position"
        '
        'txtPosition
        '
        Me.txtPosition.BackColor = System.Drawing.SystemColors.Window
        Me.txtPosition.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPosition.Location = New System.Drawing.Point(6, 19)
        Me.txtPosition.Name = "txtPosition"
        Me.txtPosition.ReadOnly = True
        Me.txtPosition.Size = New System.Drawing.Size(94, 13)
        Me.txtPosition.TabIndex = 0
        '
        'groupBox2
        '
        Me.groupBox2.Controls.Add(Me.txtOctant)
        Me.groupBox2.Location = New System.Drawing.Point(177, 19)
        Me.groupBox2.Name = "groupBox2"
        Me.groupBox2.Size = New System.Drawing.Size(86, 84)
        Me.groupBox2.TabIndex = 8
        Me.groupBox2.TabStop = False
        Me.groupBox2.Text = "Octant"
        '
        'txtOctant
        '
        Me.txtOctant.BackColor = System.Drawing.SystemColors.Window
        Me.txtOctant.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtOctant.Location = New System.Drawing.Point(6, 19)
        Me.txtOctant.Name = "txtOctant"
        Me.txtOctant.ReadOnly = True
        Me.txtOctant.Size = New System.Drawing.Size(73, 13)
        Me.txtOctant.TabIndex = 0
        '
        'grpLesionID
        '
        Me.grpLesionID.Controls.Add(Me.txtLesionID)
        Me.grpLesionID.Location = New System.Drawing.Point(128, 19)
        Me.grpLesionID.Name = "grpLesionID"
        Me.grpLesionID.Size = New System.Drawing.Size(43, 84)
        Me.grpLesionID.TabIndex = 7
        Me.grpLesionID.TabStop = False
        Me.grpLesionID.Text = "ID"
        '
        'txtLesionID
        '
        Me.txtLesionID.BackColor = System.Drawing.SystemColors.Window
        Me.txtLesionID.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtLesionID.Location = New System.Drawing.Point(12, 19)
        Me.txtLesionID.Name = "txtLesionID"
        Me.txtLesionID.ReadOnly = True
        Me.txtLesionID.Size = New System.Drawing.Size(22, 13)
        Me.txtLesionID.TabIndex = 0
        '
        'SOACHistory
        '
        Me.SOACHistory.Location = New System.Drawing.Point(99, 101)
        Me.SOACHistory.Name = "SOACHistory"
        Me.SOACHistory.Size = New System.Drawing.Size(747, 1199)
        Me.SOACHistory.TabIndex = 1
        '
        'grpInstructions
        '
        Me.grpInstructions.Controls.Add(Me.txtInstructions)
        Me.grpInstructions.Location = New System.Drawing.Point(99, 12)
        Me.grpInstructions.Name = "grpInstructions"
        Me.grpInstructions.Size = New System.Drawing.Size(738, 83)
        Me.grpInstructions.TabIndex = 0
        Me.grpInstructions.TabStop = False
        Me.grpInstructions.Text = "Instructions"
        '
        'txtInstructions
        '
        Me.txtInstructions.BackColor = System.Drawing.SystemColors.Control
        Me.txtInstructions.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtInstructions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInstructions.Location = New System.Drawing.Point(6, 19)
        Me.txtInstructions.Multiline = True
        Me.txtInstructions.Name = "txtInstructions"
        Me.txtInstructions.ReadOnly = True
        Me.txtInstructions.Size = New System.Drawing.Size(726, 58)
        Me.txtInstructions.TabIndex = 0
        Me.txtInstructions.Text = resources.GetString("txtInstructions.Text")
        '
        'frmReviewLesionHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(963, 730)
        Me.Controls.Add(Me.grpInstructions)
        Me.Controls.Add(Me.grpReviewData)
        Me.Controls.Add(Me.SOACHistory)
        Me.Name = "frmReviewLesionHistory"
        Me.Text = "Review Lesion History"
        Me.grpReviewData.ResumeLayout(False)
        Me.grpLesionPresent.ResumeLayout(False)
        Me.grpLesionPresent.PerformLayout()
        Me.groupBox6.ResumeLayout(False)
        Me.groupBox6.PerformLayout()
        Me.groupBox5.ResumeLayout(False)
        Me.groupBox5.PerformLayout()
        Me.groupBox4.ResumeLayout(False)
        Me.groupBox4.PerformLayout()
        Me.groupBox3.ResumeLayout(False)
        Me.groupBox3.PerformLayout()
        Me.groupBox2.ResumeLayout(False)
        Me.groupBox2.PerformLayout()
        Me.grpLesionID.ResumeLayout(False)
        Me.grpLesionID.PerformLayout()
        Me.grpInstructions.ResumeLayout(False)
        Me.grpInstructions.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SOACHistory As SOAnnotationChartControl.SOAnnotationChartControl
    Friend WithEvents grpReviewData As System.Windows.Forms.GroupBox
    Private WithEvents groupBox6 As System.Windows.Forms.GroupBox
    Private WithEvents txtNotTreatedWhy As System.Windows.Forms.TextBox
    Private WithEvents groupBox5 As System.Windows.Forms.GroupBox
    Private WithEvents txtInTreatmentArm As System.Windows.Forms.TextBox
    Private WithEvents groupBox4 As System.Windows.Forms.GroupBox
    Private WithEvents txtClinicalImpression As System.Windows.Forms.TextBox
    Private WithEvents groupBox3 As System.Windows.Forms.GroupBox
    Private WithEvents txtPosition As System.Windows.Forms.TextBox
    Private WithEvents groupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents txtOctant As System.Windows.Forms.TextBox
    Private WithEvents grpLesionID As System.Windows.Forms.GroupBox
    Private WithEvents txtLesionID As System.Windows.Forms.TextBox
    Private WithEvents grpLesionPresent As System.Windows.Forms.GroupBox
    Private WithEvents rbLesionPresentNo As System.Windows.Forms.RadioButton
    Private WithEvents rbLesionPresentYes As System.Windows.Forms.RadioButton
    Friend WithEvents grpInstructions As System.Windows.Forms.GroupBox
    Friend WithEvents txtInstructions As System.Windows.Forms.TextBox
End Class
