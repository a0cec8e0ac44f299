<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.cmdExport = New System.Windows.Forms.Button
        Me.cmdSysteIO = New System.Windows.Forms.Button
        Me.cmdObjectPasting = New System.Windows.Forms.Button
        Me.pb = New System.Windows.Forms.ProgressBar
        Me.lblCount = New System.Windows.Forms.Label
        Me.rdOBasicMethod = New System.Windows.Forms.RadioButton
        Me.rdoSysteIO = New System.Windows.Forms.RadioButton
        Me.rdoObjectPasting = New System.Windows.Forms.RadioButton
        Me.pb1 = New System.Windows.Forms.ProgressBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'cmdExport
        '
        Me.cmdExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExport.Location = New System.Drawing.Point(298, 12)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(91, 25)
        Me.cmdExport.TabIndex = 2
        Me.cmdExport.Text = "E&xport Data "
        Me.cmdExport.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdExport.UseVisualStyleBackColor = True
        '
        'cmdSysteIO
        '
        Me.cmdSysteIO.Enabled = False
        Me.cmdSysteIO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSysteIO.Location = New System.Drawing.Point(298, 43)
        Me.cmdSysteIO.Name = "cmdSysteIO"
        Me.cmdSysteIO.Size = New System.Drawing.Size(91, 25)
        Me.cmdSysteIO.TabIndex = 2
        Me.cmdSysteIO.Text = "E&xport Data "
        Me.cmdSysteIO.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdSysteIO.UseVisualStyleBackColor = True
        '
        'cmdObjectPasting
        '
        Me.cmdObjectPasting.Enabled = False
        Me.cmdObjectPasting.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdObjectPasting.Location = New System.Drawing.Point(298, 74)
        Me.cmdObjectPasting.Name = "cmdObjectPasting"
        Me.cmdObjectPasting.Size = New System.Drawing.Size(91, 25)
        Me.cmdObjectPasting.TabIndex = 2
        Me.cmdObjectPasting.Text = "E&xport Data "
        Me.cmdObjectPasting.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmdObjectPasting.UseVisualStyleBackColor = True
        '
        'pb
        '
        Me.pb.Location = New System.Drawing.Point(12, 157)
        Me.pb.Name = "pb"
        Me.pb.Size = New System.Drawing.Size(377, 13)
        Me.pb.TabIndex = 3
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblCount.Location = New System.Drawing.Point(21, 120)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(0, 13)
        Me.lblCount.TabIndex = 13
        Me.lblCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rdOBasicMethod
        '
        Me.rdOBasicMethod.AutoSize = True
        Me.rdOBasicMethod.Checked = True
        Me.rdOBasicMethod.Location = New System.Drawing.Point(12, 12)
        Me.rdOBasicMethod.Name = "rdOBasicMethod"
        Me.rdOBasicMethod.Size = New System.Drawing.Size(120, 17)
        Me.rdOBasicMethod.TabIndex = 14
        Me.rdOBasicMethod.TabStop = True
        Me.rdOBasicMethod.Text = "Using Basic Method"
        Me.rdOBasicMethod.UseVisualStyleBackColor = True
        '
        'rdoSysteIO
        '
        Me.rdoSysteIO.AutoSize = True
        Me.rdoSysteIO.Location = New System.Drawing.Point(12, 43)
        Me.rdoSysteIO.Name = "rdoSysteIO"
        Me.rdoSysteIO.Size = New System.Drawing.Size(103, 17)
        Me.rdoSysteIO.TabIndex = 14
        Me.rdoSysteIO.Text = "Using System.IO"
        Me.rdoSysteIO.UseVisualStyleBackColor = True
        '
        'rdoObjectPasting
        '
        Me.rdoObjectPasting.AutoSize = True
        Me.rdoObjectPasting.Location = New System.Drawing.Point(12, 74)
        Me.rdoObjectPasting.Name = "rdoObjectPasting"
        Me.rdoObjectPasting.Size = New System.Drawing.Size(163, 17)
        Me.rdoObjectPasting.TabIndex = 14
        Me.rdoObjectPasting.Text = "Using Object Pasting Method"
        Me.rdoObjectPasting.UseVisualStyleBackColor = True
        '
        'pb1
        '
        Me.pb1.Location = New System.Drawing.Point(12, 138)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(377, 13)
        Me.pb1.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label1.Location = New System.Drawing.Point(12, 107)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(377, 2)
        Me.Label1.TabIndex = 15
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(298, 110)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(91, 25)
        Me.Button1.TabIndex = 16
        Me.Button1.Text = "About"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(401, 180)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.rdoObjectPasting)
        Me.Controls.Add(Me.rdoSysteIO)
        Me.Controls.Add(Me.rdOBasicMethod)
        Me.Controls.Add(Me.lblCount)
        Me.Controls.Add(Me.pb1)
        Me.Controls.Add(Me.pb)
        Me.Controls.Add(Me.cmdObjectPasting)
        Me.Controls.Add(Me.cmdSysteIO)
        Me.Controls.Add(Me.cmdExport)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Export Data : By Syrolia Brivivel"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdExport As System.Windows.Forms.Button
    Friend WithEvents cmdSysteIO As System.Windows.Forms.Button
    Friend WithEvents cmdObjectPasting As System.Windows.Forms.Button
    Friend WithEvents pb As System.Windows.Forms.ProgressBar
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents rdOBasicMethod As System.Windows.Forms.RadioButton
    Friend WithEvents rdoSysteIO As System.Windows.Forms.RadioButton
    Friend WithEvents rdoObjectPasting As System.Windows.Forms.RadioButton
    Friend WithEvents pb1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button

End Class
