Partial Class frmLeaves
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Friend WithEvents cboNames As System.Windows.Forms.ComboBox
    Friend WithEvents lblEmpID As System.Windows.Forms.Label
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtReason As System.Windows.Forms.TextBox
    Friend WithEvents txtPaid As System.Windows.Forms.TextBox
    Friend WithEvents txtApproved As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents grpnavigation As System.Windows.Forms.GroupBox
    Friend WithEvents btnLast As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnPrevious As System.Windows.Forms.Button
    Friend WithEvents btnFirst As System.Windows.Forms.Button
    Friend WithEvents lblRecordCount As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents txtHiddenEmpID As System.Windows.Forms.TextBox
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.cboNames = New System.Windows.Forms.ComboBox
        Me.lblEmpID = New System.Windows.Forms.Label
        Me.lblCity = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtReason = New System.Windows.Forms.TextBox
        Me.txtPaid = New System.Windows.Forms.TextBox
        Me.txtApproved = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.grpnavigation = New System.Windows.Forms.GroupBox
        Me.btnLast = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnPrevious = New System.Windows.Forms.Button
        Me.btnFirst = New System.Windows.Forms.Button
        Me.lblRecordCount = New System.Windows.Forms.Label
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnEdit = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.txtHiddenEmpID = New System.Windows.Forms.TextBox
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.grpnavigation.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboNames
        '
        Me.cboNames.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNames.Location = New System.Drawing.Point(104, 40)
        Me.cboNames.Name = "cboNames"
        Me.cboNames.Size = New System.Drawing.Size(121, 21)
        Me.cboNames.TabIndex = 0
        '
        'lblEmpID
        '
        Me.lblEmpID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEmpID.Location = New System.Drawing.Point(104, 72)
        Me.lblEmpID.Name = "lblEmpID"
        Me.lblEmpID.Size = New System.Drawing.Size(56, 23)
        Me.lblEmpID.TabIndex = 5
        Me.lblEmpID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCity
        '
        Me.lblCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCity.Location = New System.Drawing.Point(320, 72)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(96, 23)
        Me.lblCity.TabIndex = 7
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(32, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Na&me:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(32, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 23)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Emp ID:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(248, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 23)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "City:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(320, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(56, 23)
        Me.Label6.TabIndex = 3
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtReason
        '
        Me.txtReason.Location = New System.Drawing.Point(104, 168)
        Me.txtReason.Name = "txtReason"
        Me.txtReason.Size = New System.Drawing.Size(184, 20)
        Me.txtReason.TabIndex = 6
        Me.txtReason.Text = ""
        '
        'txtPaid
        '
        Me.txtPaid.Location = New System.Drawing.Point(320, 128)
        Me.txtPaid.Name = "txtPaid"
        Me.txtPaid.Size = New System.Drawing.Size(64, 20)
        Me.txtPaid.TabIndex = 4
        Me.txtPaid.Text = ""
        '
        'txtApproved
        '
        Me.txtApproved.Location = New System.Drawing.Point(240, 208)
        Me.txtApproved.Name = "txtApproved"
        Me.txtApproved.Size = New System.Drawing.Size(64, 20)
        Me.txtApproved.TabIndex = 8
        Me.txtApproved.Text = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(32, 208)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(208, 23)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Was the leave approved by a &manager?"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(32, 168)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 23)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "&Reason:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(248, 128)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 23)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Lea&ve Type:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(32, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 23)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "&Date:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpnavigation
        '
        Me.grpnavigation.Controls.Add(Me.btnLast)
        Me.grpnavigation.Controls.Add(Me.btnNext)
        Me.grpnavigation.Controls.Add(Me.btnPrevious)
        Me.grpnavigation.Controls.Add(Me.btnFirst)
        Me.grpnavigation.Location = New System.Drawing.Point(24, 248)
        Me.grpnavigation.Name = "grpnavigation"
        Me.grpnavigation.Size = New System.Drawing.Size(456, 72)
        Me.grpnavigation.TabIndex = 10
        Me.grpnavigation.TabStop = False
        Me.grpnavigation.Text = "Navigation"
        '
        'btnLast
        '
        Me.btnLast.Location = New System.Drawing.Point(351, 32)
        Me.btnLast.Name = "btnLast"
        Me.btnLast.TabIndex = 3
        Me.btnLast.Text = "Las&t"
        '
        'btnNext
        '
        Me.btnNext.Location = New System.Drawing.Point(242, 32)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.TabIndex = 2
        Me.btnNext.Text = "&Next"
        '
        'btnPrevious
        '
        Me.btnPrevious.Location = New System.Drawing.Point(133, 32)
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.TabIndex = 1
        Me.btnPrevious.Text = "&Previous"
        '
        'btnFirst
        '
        Me.btnFirst.Location = New System.Drawing.Point(24, 32)
        Me.btnFirst.Name = "btnFirst"
        Me.btnFirst.TabIndex = 0
        Me.btnFirst.Text = "F&irst"
        '
        'lblRecordCount
        '
        Me.lblRecordCount.Location = New System.Drawing.Point(352, 192)
        Me.lblRecordCount.Name = "lblRecordCount"
        Me.lblRecordCount.Size = New System.Drawing.Size(144, 23)
        Me.lblRecordCount.TabIndex = 16
        Me.lblRecordCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(376, 336)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.TabIndex = 14
        Me.btnSave.Text = "&Save"
        '
        'btnEdit
        '
        Me.btnEdit.Location = New System.Drawing.Point(264, 336)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.TabIndex = 13
        Me.btnEdit.Text = "&Edit"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(160, 336)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "&Cancel"
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(48, 336)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.TabIndex = 11
        Me.btnDelete.Text = "&Delete"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(384, 224)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.TabIndex = 9
        Me.btnAdd.Text = "&Add"
        '
        'txtHiddenEmpID
        '
        Me.txtHiddenEmpID.Location = New System.Drawing.Point(408, 8)
        Me.txtHiddenEmpID.Name = "txtHiddenEmpID"
        Me.txtHiddenEmpID.TabIndex = 25
        Me.txtHiddenEmpID.Text = ""
        '
        'dtpDate
        '
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDate.Location = New System.Drawing.Point(104, 128)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(120, 20)
        Me.dtpDate.TabIndex = 1
        '
        'frmLeaves
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(520, 390)
        Me.Controls.Add(Me.txtHiddenEmpID)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.lblRecordCount)
        Me.Controls.Add(Me.grpnavigation)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtApproved)
        Me.Controls.Add(Me.txtPaid)
        Me.Controls.Add(Me.txtReason)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.lblEmpID)
        Me.Controls.Add(Me.cboNames)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.dtpDate)
        Me.Name = "frmLeaves"
        Me.Text = "frmLeaves"
        Me.grpnavigation.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
