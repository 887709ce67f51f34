Partial Class frmAddress
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer. 
    'Do not modify it using the code editor.
    Friend WithEvents dgrAddress As System.Windows.Forms.DataGrid
    Friend WithEvents btnClose As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.dgrAddress = New System.Windows.Forms.DataGrid
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.dgrAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgrAddress
        '
        Me.dgrAddress.AlternatingBackColor = System.Drawing.Color.GhostWhite
        Me.dgrAddress.BackColor = System.Drawing.Color.GhostWhite
        Me.dgrAddress.BackgroundColor = System.Drawing.Color.Lavender
        Me.dgrAddress.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgrAddress.CaptionBackColor = System.Drawing.Color.RoyalBlue
        Me.dgrAddress.CaptionForeColor = System.Drawing.Color.White
        Me.dgrAddress.DataMember = ""
        Me.dgrAddress.FlatMode = True
        Me.dgrAddress.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.dgrAddress.ForeColor = System.Drawing.Color.MidnightBlue
        Me.dgrAddress.GridLineColor = System.Drawing.Color.RoyalBlue
        Me.dgrAddress.HeaderBackColor = System.Drawing.Color.MidnightBlue
        Me.dgrAddress.HeaderFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.dgrAddress.HeaderForeColor = System.Drawing.Color.Lavender
        Me.dgrAddress.LinkColor = System.Drawing.Color.Teal
        Me.dgrAddress.Location = New System.Drawing.Point(0, 24)
        Me.dgrAddress.Name = "dgrAddress"
        Me.dgrAddress.ParentRowsBackColor = System.Drawing.Color.Lavender
        Me.dgrAddress.ParentRowsForeColor = System.Drawing.Color.MidnightBlue
        Me.dgrAddress.SelectionBackColor = System.Drawing.Color.Teal
        Me.dgrAddress.SelectionForeColor = System.Drawing.Color.PaleGreen
        Me.dgrAddress.Size = New System.Drawing.Size(688, 328)
        Me.dgrAddress.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(0, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'frmAddress
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(688, 358)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.dgrAddress)
        Me.Name = "frmAddress"
        Me.Text = "Address Book"
        CType(Me.dgrAddress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
