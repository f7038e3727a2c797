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
        Me.tbThick = New System.Windows.Forms.TextBox
        Me.tbMaterial = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.tbQuantity = New System.Windows.Forms.TextBox
        Me.ChkRotate = New System.Windows.Forms.CheckBox
        Me.ChkMirror = New System.Windows.Forms.CheckBox
        Me.RBtnFront = New System.Windows.Forms.RadioButton
        Me.RBtnBack = New System.Windows.Forms.RadioButton
        Me.btnAdd = New System.Windows.Forms.Button
        Me.cmbKCDw = New System.Windows.Forms.ComboBox
        Me.btnSave = New System.Windows.Forms.Button
        Me.lbFilename = New System.Windows.Forms.ListBox
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnEnd = New System.Windows.Forms.Button
        Me.lblFSaved = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'tbThick
        '
        Me.tbThick.Location = New System.Drawing.Point(72, 80)
        Me.tbThick.Name = "tbThick"
        Me.tbThick.Size = New System.Drawing.Size(53, 20)
        Me.tbThick.TabIndex = 3
        '
        'tbMaterial
        '
        Me.tbMaterial.Location = New System.Drawing.Point(72, 51)
        Me.tbMaterial.Name = "tbMaterial"
        Me.tbMaterial.Size = New System.Drawing.Size(271, 20)
        Me.tbMaterial.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Get Filename"
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(349, 17)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 1
        Me.btnBrowse.Text = "Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1, 87)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Thickness"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(1, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Material Type"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(1, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Quantity"
        '
        'tbQuantity
        '
        Me.tbQuantity.Location = New System.Drawing.Point(72, 109)
        Me.tbQuantity.Name = "tbQuantity"
        Me.tbQuantity.Size = New System.Drawing.Size(53, 20)
        Me.tbQuantity.TabIndex = 4
        '
        'ChkRotate
        '
        Me.ChkRotate.AutoSize = True
        Me.ChkRotate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkRotate.Location = New System.Drawing.Point(29, 144)
        Me.ChkRotate.Name = "ChkRotate"
        Me.ChkRotate.Size = New System.Drawing.Size(58, 17)
        Me.ChkRotate.TabIndex = 5
        Me.ChkRotate.Text = "Rotate"
        Me.ChkRotate.UseVisualStyleBackColor = True
        '
        'ChkMirror
        '
        Me.ChkMirror.AutoSize = True
        Me.ChkMirror.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkMirror.Location = New System.Drawing.Point(34, 171)
        Me.ChkMirror.Name = "ChkMirror"
        Me.ChkMirror.Size = New System.Drawing.Size(52, 17)
        Me.ChkMirror.TabIndex = 6
        Me.ChkMirror.Text = "Mirror"
        Me.ChkMirror.UseVisualStyleBackColor = True
        '
        'RBtnFront
        '
        Me.RBtnFront.AutoSize = True
        Me.RBtnFront.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RBtnFront.Location = New System.Drawing.Point(38, 193)
        Me.RBtnFront.Name = "RBtnFront"
        Me.RBtnFront.Size = New System.Drawing.Size(49, 17)
        Me.RBtnFront.TabIndex = 7
        Me.RBtnFront.TabStop = True
        Me.RBtnFront.Text = "Front"
        Me.RBtnFront.UseVisualStyleBackColor = True
        '
        'RBtnBack
        '
        Me.RBtnBack.AutoSize = True
        Me.RBtnBack.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.RBtnBack.Location = New System.Drawing.Point(93, 193)
        Me.RBtnBack.Name = "RBtnBack"
        Me.RBtnBack.Size = New System.Drawing.Size(50, 17)
        Me.RBtnBack.TabIndex = 8
        Me.RBtnBack.TabStop = True
        Me.RBtnBack.Text = "Back"
        Me.RBtnBack.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(12, 216)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 24
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'cmbKCDw
        '
        Me.cmbKCDw.FormattingEnabled = True
        Me.cmbKCDw.Location = New System.Drawing.Point(259, 103)
        Me.cmbKCDw.Name = "cmbKCDw"
        Me.cmbKCDw.Size = New System.Drawing.Size(252, 21)
        Me.cmbKCDw.TabIndex = 9
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(12, 248)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 25
        Me.btnSave.Text = "Save File"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lbFilename
        '
        Me.lbFilename.FormattingEnabled = True
        Me.lbFilename.Location = New System.Drawing.Point(71, 22)
        Me.lbFilename.Name = "lbFilename"
        Me.lbFilename.Size = New System.Drawing.Size(271, 17)
        Me.lbFilename.TabIndex = 26
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(12, 281)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(75, 23)
        Me.btnClear.TabIndex = 27
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnEnd
        '
        Me.btnEnd.Location = New System.Drawing.Point(436, 281)
        Me.btnEnd.Name = "btnEnd"
        Me.btnEnd.Size = New System.Drawing.Size(75, 23)
        Me.btnEnd.TabIndex = 28
        Me.btnEnd.Text = "End"
        Me.btnEnd.UseVisualStyleBackColor = True
        '
        'lblFSaved
        '
        Me.lblFSaved.AutoSize = True
        Me.lblFSaved.Location = New System.Drawing.Point(118, 258)
        Me.lblFSaved.Name = "lblFSaved"
        Me.lblFSaved.Size = New System.Drawing.Size(0, 13)
        Me.lblFSaved.TabIndex = 29
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(540, 325)
        Me.Controls.Add(Me.lblFSaved)
        Me.Controls.Add(Me.btnEnd)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.lbFilename)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.cmbKCDw)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.RBtnBack)
        Me.Controls.Add(Me.RBtnFront)
        Me.Controls.Add(Me.ChkMirror)
        Me.Controls.Add(Me.ChkRotate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tbQuantity)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.tbMaterial)
        Me.Controls.Add(Me.tbThick)
        Me.Name = "Form1"
        Me.Text = "Get Files"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbThick As System.Windows.Forms.TextBox
    Friend WithEvents tbMaterial As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents tbQuantity As System.Windows.Forms.TextBox
    Friend WithEvents ChkRotate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMirror As System.Windows.Forms.CheckBox
    Friend WithEvents RBtnFront As System.Windows.Forms.RadioButton
    Friend WithEvents RBtnBack As System.Windows.Forms.RadioButton
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents cmbKCDw As System.Windows.Forms.ComboBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lbFilename As System.Windows.Forms.ListBox
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnEnd As System.Windows.Forms.Button
    Friend WithEvents lblFSaved As System.Windows.Forms.Label

End Class
