<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SERPCrawler
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblKey = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.lbGoogle = New DevExpress.XtraEditors.ListBoxControl
        Me.GroupBox1.SuspendLayout()
        CType(Me.lbGoogle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Keyword"
        '
        'lblKey
        '
        Me.lblKey.Location = New System.Drawing.Point(65, 6)
        Me.lblKey.Name = "lblKey"
        Me.lblKey.Size = New System.Drawing.Size(154, 20)
        Me.lblKey.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(225, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(99, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Primi 1000 siti"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lbGoogle)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(256, 412)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Risultati"
        '
        'lbGoogle
        '
        Me.lbGoogle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbGoogle.LeftCoord = 0
        Me.lbGoogle.Location = New System.Drawing.Point(3, 17)
        Me.lbGoogle.Name = "lbGoogle"
        Me.lbGoogle.Size = New System.Drawing.Size(250, 392)
        Me.lbGoogle.TabIndex = 2
        '
        'SERPCrawler
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 472)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lblKey)
        Me.Controls.Add(Me.Label1)
        Me.Name = "SERPCrawler"
        Me.Text = "SERPCrawler"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.lbGoogle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblKey As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lbGoogle As DevExpress.XtraEditors.ListBoxControl
End Class
