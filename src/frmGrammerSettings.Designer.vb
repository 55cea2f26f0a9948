<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGrammerSettings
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
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblSuccess = New System.Windows.Forms.Label()
        Me.txtSuccessGrammer = New System.Windows.Forms.TextBox()
        Me.lblFail = New System.Windows.Forms.Label()
        Me.txtFailGrammer = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Location = New System.Drawing.Point(268, 295)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(102, 32)
        Me.btnClose.TabIndex = 10
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Location = New System.Drawing.Point(160, 295)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(94, 32)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lblSuccess
        '
        Me.lblSuccess.AutoSize = True
        Me.lblSuccess.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSuccess.Location = New System.Drawing.Point(12, 16)
        Me.lblSuccess.Name = "lblSuccess"
        Me.lblSuccess.Size = New System.Drawing.Size(77, 17)
        Me.lblSuccess.TabIndex = 8
        Me.lblSuccess.Text = "Success :"
        '
        'txtSuccessGrammer
        '
        Me.txtSuccessGrammer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSuccessGrammer.Location = New System.Drawing.Point(95, 13)
        Me.txtSuccessGrammer.Multiline = True
        Me.txtSuccessGrammer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSuccessGrammer.Name = "txtSuccessGrammer"
        Me.txtSuccessGrammer.Size = New System.Drawing.Size(412, 130)
        Me.txtSuccessGrammer.TabIndex = 7
        '
        'lblFail
        '
        Me.lblFail.AutoSize = True
        Me.lblFail.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFail.Location = New System.Drawing.Point(43, 152)
        Me.lblFail.Name = "lblFail"
        Me.lblFail.Size = New System.Drawing.Size(46, 17)
        Me.lblFail.TabIndex = 12
        Me.lblFail.Text = "Fail :"
        '
        'txtFailGrammer
        '
        Me.txtFailGrammer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFailGrammer.Location = New System.Drawing.Point(95, 149)
        Me.txtFailGrammer.Multiline = True
        Me.txtFailGrammer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFailGrammer.Name = "txtFailGrammer"
        Me.txtFailGrammer.Size = New System.Drawing.Size(412, 130)
        Me.txtFailGrammer.TabIndex = 11
        '
        'frmGrammerSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(519, 339)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblSuccess)
        Me.Controls.Add(Me.txtSuccessGrammer)
        Me.Controls.Add(Me.lblFail)
        Me.Controls.Add(Me.txtFailGrammer)
        Me.Name = "frmGrammerSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Grammer Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents btnClose As System.Windows.Forms.Button
    Private WithEvents btnSave As System.Windows.Forms.Button
    Private WithEvents lblSuccess As System.Windows.Forms.Label
    Friend WithEvents txtSuccessGrammer As System.Windows.Forms.TextBox
    Private WithEvents lblFail As System.Windows.Forms.Label
    Friend WithEvents txtFailGrammer As System.Windows.Forms.TextBox
End Class
