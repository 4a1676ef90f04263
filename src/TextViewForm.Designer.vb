Partial Class TextViewForm
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public _toolTip As System.Windows.Forms.ToolTip
    Public WithEvents Display As System.Windows.Forms.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me._toolTip = New System.Windows.Forms.ToolTip(components)
        Display = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        Display.AcceptsReturn = True
        Display.BackColor = System.Drawing.SystemColors.Window
        Display.Cursor = System.Windows.Forms.Cursors.IBeam
        Display.Dock = System.Windows.Forms.DockStyle.Fill
        Display.Font = New System.Drawing.Font("Courier New", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Display.ForeColor = System.Drawing.SystemColors.WindowText
        Display.Location = New System.Drawing.Point(0, 0)
        Display.MaxLength = 0
        Display.Multiline = True
        Display.Name = "TextBox1"
        Display.ReadOnly = True
        Display.RightToLeft = System.Windows.Forms.RightToLeft.No
        Display.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Display.Size = New System.Drawing.Size(312, 213)
        Display.TabIndex = 0
        Display.WordWrap = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(312, 213)
        Me.Controls.Add(Display)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Courier New", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "Log"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Log"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
