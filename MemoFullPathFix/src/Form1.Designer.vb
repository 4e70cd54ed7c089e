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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblDatabasePath = New System.Windows.Forms.Label()
        Me.lblFixed = New System.Windows.Forms.Label()
        Me.lblTotalRecords = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(12, 79)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(798, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Fix"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lblDatabasePath
        '
        Me.lblDatabasePath.AutoSize = True
        Me.lblDatabasePath.Location = New System.Drawing.Point(9, 9)
        Me.lblDatabasePath.Name = "lblDatabasePath"
        Me.lblDatabasePath.Size = New System.Drawing.Size(84, 13)
        Me.lblDatabasePath.TabIndex = 1
        Me.lblDatabasePath.Text = "Database Path: "
        '
        'lblFixed
        '
        Me.lblFixed.AutoSize = True
        Me.lblFixed.Location = New System.Drawing.Point(9, 53)
        Me.lblFixed.Name = "lblFixed"
        Me.lblFixed.Size = New System.Drawing.Size(87, 13)
        Me.lblFixed.TabIndex = 2
        Me.lblFixed.Text = "Records Fixed: 0"
        '
        'lblTotalRecords
        '
        Me.lblTotalRecords.AutoSize = True
        Me.lblTotalRecords.Location = New System.Drawing.Point(9, 31)
        Me.lblTotalRecords.Name = "lblTotalRecords"
        Me.lblTotalRecords.Size = New System.Drawing.Size(86, 13)
        Me.lblTotalRecords.TabIndex = 3
        Me.lblTotalRecords.Text = "Total Records: 0"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(822, 115)
        Me.Controls.Add(Me.lblTotalRecords)
        Me.Controls.Add(Me.lblFixed)
        Me.Controls.Add(Me.lblDatabasePath)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Form1"
        Me.Text = "Fix Exam Diagram Summary Image Path"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblDatabasePath As System.Windows.Forms.Label
    Friend WithEvents lblFixed As System.Windows.Forms.Label
    Friend WithEvents lblTotalRecords As System.Windows.Forms.Label

End Class
