Partial Class frmPad
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Control for editing
    Private WithEvents richTextBox1 As System.Windows.Forms.RichTextBox
    'Container for components
    Private components As System.ComponentModel.Container = Nothing

    Private Sub InitializeComponent()
        Me.richTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'richTextBox1
        '
        Me.richTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.richTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.richTextBox1.HideSelection = False
        Me.richTextBox1.Location = New System.Drawing.Point(0, 0)
        Me.richTextBox1.Name = "richTextBox1"
        Me.richTextBox1.Size = New System.Drawing.Size(344, 201)
        Me.richTextBox1.TabIndex = 0
        Me.richTextBox1.Text = ""
        '
        'frmPad
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(344, 201)
        Me.Controls.Add(Me.richTextBox1)
        Me.Name = "frmPad"
        Me.Text = "frmPad"
        Me.ResumeLayout(False)
    End Sub

End Class
