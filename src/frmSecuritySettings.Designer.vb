<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSecuritySettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSecuritySettings))
        Me.lblURL = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblport = New System.Windows.Forms.Label()
        Me.txtToken = New System.Windows.Forms.TextBox()
        Me.chkIPSec = New System.Windows.Forms.CheckBox()
        Me.lstip = New System.Windows.Forms.ListBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.pnlIp = New System.Windows.Forms.Panel()
        Me.txtip = New System.Windows.Forms.TextBox()
        Me.ChkTokenSec = New System.Windows.Forms.CheckBox()
        Me.btnGenToken = New System.Windows.Forms.Button()
        Me.pnlToken = New System.Windows.Forms.Panel()
        Me.pnlIp.SuspendLayout()
        Me.pnlToken.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblURL
        '
        Me.lblURL.AutoSize = True
        Me.lblURL.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblURL.Location = New System.Drawing.Point(8, 243)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Size = New System.Drawing.Size(127, 17)
        Me.lblURL.TabIndex = 12
        Me.lblURL.Text = "Token Security :"
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Location = New System.Drawing.Point(348, 393)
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
        Me.btnSave.Location = New System.Drawing.Point(236, 393)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(94, 32)
        Me.btnSave.TabIndex = 9
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lblport
        '
        Me.lblport.AutoSize = True
        Me.lblport.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblport.Location = New System.Drawing.Point(39, 9)
        Me.lblport.Name = "lblport"
        Me.lblport.Size = New System.Drawing.Size(96, 17)
        Me.lblport.TabIndex = 8
        Me.lblport.Text = "IP Security :"
        '
        'txtToken
        '
        Me.txtToken.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtToken.Location = New System.Drawing.Point(19, 18)
        Me.txtToken.Multiline = True
        Me.txtToken.Name = "txtToken"
        Me.txtToken.Size = New System.Drawing.Size(311, 26)
        Me.txtToken.TabIndex = 13
        '
        'chkIPSec
        '
        Me.chkIPSec.AutoSize = True
        Me.chkIPSec.Location = New System.Drawing.Point(141, 12)
        Me.chkIPSec.Name = "chkIPSec"
        Me.chkIPSec.Size = New System.Drawing.Size(15, 14)
        Me.chkIPSec.TabIndex = 14
        Me.chkIPSec.UseVisualStyleBackColor = True
        '
        'lstip
        '
        Me.lstip.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstip.FormattingEnabled = True
        Me.lstip.ItemHeight = 16
        Me.lstip.Location = New System.Drawing.Point(25, 45)
        Me.lstip.Name = "lstip"
        Me.lstip.Size = New System.Drawing.Size(209, 148)
        Me.lstip.TabIndex = 15
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.Location = New System.Drawing.Point(252, 13)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(78, 28)
        Me.btnAdd.TabIndex = 16
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnRemove
        '
        Me.btnRemove.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemove.Location = New System.Drawing.Point(252, 45)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Size = New System.Drawing.Size(78, 28)
        Me.btnRemove.TabIndex = 17
        Me.btnRemove.Text = "Remove"
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'pnlIp
        '
        Me.pnlIp.Controls.Add(Me.txtip)
        Me.pnlIp.Controls.Add(Me.lstip)
        Me.pnlIp.Controls.Add(Me.btnRemove)
        Me.pnlIp.Controls.Add(Me.btnAdd)
        Me.pnlIp.Location = New System.Drawing.Point(162, 12)
        Me.pnlIp.Name = "pnlIp"
        Me.pnlIp.Size = New System.Drawing.Size(345, 220)
        Me.pnlIp.TabIndex = 18
        '
        'txtip
        '
        Me.txtip.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtip.Location = New System.Drawing.Point(25, 13)
        Me.txtip.Name = "txtip"
        Me.txtip.Size = New System.Drawing.Size(209, 26)
        Me.txtip.TabIndex = 18
        '
        'ChkTokenSec
        '
        Me.ChkTokenSec.AutoSize = True
        Me.ChkTokenSec.Location = New System.Drawing.Point(141, 245)
        Me.ChkTokenSec.Name = "ChkTokenSec"
        Me.ChkTokenSec.Size = New System.Drawing.Size(15, 14)
        Me.ChkTokenSec.TabIndex = 19
        Me.ChkTokenSec.UseVisualStyleBackColor = True
        '
        'btnGenToken
        '
        Me.btnGenToken.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGenToken.Location = New System.Drawing.Point(19, 55)
        Me.btnGenToken.Name = "btnGenToken"
        Me.btnGenToken.Size = New System.Drawing.Size(149, 30)
        Me.btnGenToken.TabIndex = 19
        Me.btnGenToken.Text = "Generate New"
        Me.btnGenToken.UseVisualStyleBackColor = True
        '
        'pnlToken
        '
        Me.pnlToken.Controls.Add(Me.txtToken)
        Me.pnlToken.Controls.Add(Me.btnGenToken)
        Me.pnlToken.Location = New System.Drawing.Point(162, 243)
        Me.pnlToken.Name = "pnlToken"
        Me.pnlToken.Size = New System.Drawing.Size(345, 100)
        Me.pnlToken.TabIndex = 20
        '
        'frmSecuritySettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(557, 437)
        Me.Controls.Add(Me.pnlToken)
        Me.Controls.Add(Me.ChkTokenSec)
        Me.Controls.Add(Me.pnlIp)
        Me.Controls.Add(Me.chkIPSec)
        Me.Controls.Add(Me.lblURL)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblport)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSecuritySettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Security Settings"
        Me.pnlIp.ResumeLayout(False)
        Me.pnlIp.PerformLayout()
        Me.pnlToken.ResumeLayout(False)
        Me.pnlToken.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents lblURL As System.Windows.Forms.Label
    Private WithEvents btnClose As System.Windows.Forms.Button
    Private WithEvents btnSave As System.Windows.Forms.Button
    Private WithEvents lblport As System.Windows.Forms.Label
    Private WithEvents txtToken As System.Windows.Forms.TextBox
    Friend WithEvents chkIPSec As System.Windows.Forms.CheckBox
    Friend WithEvents lstip As System.Windows.Forms.ListBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents pnlIp As System.Windows.Forms.Panel
    Friend WithEvents txtip As System.Windows.Forms.TextBox
    Friend WithEvents ChkTokenSec As System.Windows.Forms.CheckBox
    Friend WithEvents btnGenToken As System.Windows.Forms.Button
    Friend WithEvents pnlToken As System.Windows.Forms.Panel
End Class
