Imports System.Windows.Forms
Imports System.Data.SqlClient
''' <summary>
''' Leave maintenance form. Employee names and addresses load on the first drop-down of cboNames,
''' and each selection rebinds the edit controls to that employee's leave rows through mybinder.
''' </summary>
Public Class frmLeaves
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Created on the first drop-down of cboNames and Nothing until then.
    ''' </summary>
    Dim mempdata As empData
    Dim mdsAddress As DataSet
    Dim mdsLeaves As DataSet
    Dim mybinder As BindingManagerBase

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region "Fields"
    Private mblnlistloaded As Boolean
#End Region
#Region " Data Tier Code "

    Private Sub frmLeaves_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnCancel.Enabled = False
        cboNames.SelectedIndex = -1
        LockEm()

        ' The box stays bound to Leaves.EmpID while hidden, so it still carries the ID into new
        ' rows.
        txtHiddenEmpID.Visible = False

        'Add button is initially set to disabled
        btnAdd.Enabled = False

    End Sub

    'Get Location data from selected employee name and display accordingly
    Private Sub cboNames_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboNames.SelectedIndexChanged
        Dim dvAddress As New DataView ' Not strictly necessary but good habit
        mdsLeaves = New DataSet		  'Set up virtual table in memory


        'Clear routine
        EmpLeaveInfoClear()
        'This if is to restrict the code from firing when the form loads 
        If mblnlistloaded = True Then
            Try
                'If binding exists, clear it out first
                lblEmpID.DataBindings.Clear()
                lblCity.DataBindings.Clear()
                'do manual binding or filtering here
                With dvAddress
                    .Table = mdsAddress.Tables("Address")
                    ' EmpID is compared as a quoted string, so only the selected employee's
                    ' address row stays visible to lblEmpID and lblCity.
                    .RowFilter = "EmpID = " & "'" & cboNames.SelectedValue.ToString & "'"
                End With

                'Filter according to Employee ID
                lblEmpID.DataBindings.Add("text", dvAddress, "EmpID")
                lblCity.DataBindings.Add("text", dvAddress, "City")

                'Retrieve leave data using function
                mdsLeaves = mempdata.getEmpLeaveData(CStr(cboNames.SelectedValue))

                'Using BindingContext class creates automatic links to each control that is
                'bound to a data source.  Controls are linked to Table with the same name
                mybinder = Me.BindingContext.Item(mdsLeaves, "Leaves")

                EmpLeaveBinding()

                RecordCount()

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try

        End If

    End Sub


    'Display the current record position and the record count
    Sub RecordCount()
        Dim RecNum As Integer
        Dim RecCount As Integer
        Dim strMessage As String
        If mybinder.Count > 0 Then
            RecCount = mybinder.Count
            ' Position is zero-based. Position 0 with 3 rows shows "1 of 3 Records".
            RecNum = mybinder.Position + 1
            strMessage = RecNum & " of " & RecCount & " Records"
            lblRecordCount.Text = strMessage
        Else
            lblRecordCount.Text = "No Records Available"
        End If
    End Sub

    'Bind Leaves
    Sub EmpLeaveBinding()
        dtpDate.DataBindings.Add("text", mdsLeaves, "Leaves.Date")
        txtReason.DataBindings.Add("text", mdsLeaves, "Leaves.Reason")
        txtPaid.DataBindings.Add("text", mdsLeaves, "Leaves.PaidorUnPaid")
        txtApproved.DataBindings.Add("text", mdsLeaves, "Leaves.Approved")
        txtHiddenEmpID.DataBindings.Add("text", mdsLeaves, "Leaves.EmpID")

    End Sub

    'This procedure is necessary to break the connection between the form objects and the Dataset
    'to prevent stale data from being hung around in the memory stream
    Public Sub EmpLeaveInfoClear()

        ' Old bindings must go before EmpLeaveBinding adds new ones. Adding a second binding for
        ' the same "text" property throws an ArgumentException.
        dtpDate.DataBindings.Clear()
        txtReason.DataBindings.Clear()
        txtPaid.DataBindings.Clear()
        txtApproved.DataBindings.Clear()
        txtHiddenEmpID.DataBindings.Clear()

        dtpDate.Text = ""
        txtReason.Text = ""
        txtPaid.Text = ""
        txtApproved.Text = ""
        txtHiddenEmpID.Text = ""
    End Sub

    Private Sub cboNames_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboNames.DropDown

        Dim dsNames As DataSet

        If mblnlistloaded = False Then
            Try

                mempdata = New empData
                dsNames = mempdata.getLeavesNamesData()

                'Data binding works both ways
                With cboNames
                    .DataSource = dsNames.Tables("Address")
                    .DisplayMember = "FullName"
                    .ValueMember = "EmpID"
                    ' Binding selects the first name; clearing it lets choosing that name show it.
                    .SelectedIndex = -1
                End With

                'Retrieve location data using function
                mdsAddress = mempdata.getAddressData()
                ' The flag is set only after mdsAddress is loaded. Setting DataSource above raises
                ' SelectedIndexChanged while the flag is still False, so that handler only clears
                ' the controls and does not read mdsAddress.
                mblnlistloaded = True

                'Enable the Add button once the list is loaded
                btnAdd.Enabled = True

            Catch ex As System.Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

#Region "Navigation "

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        ' Before any employee is selected mybinder is Nothing, and the resulting exception is
        ' swallowed, so the button does nothing.
        Try
            ' Stops at the last row. Position never passes Count - 1.
            If mybinder.Position + 1 < mybinder.Count Then
                mybinder.Position += 1
                RecordCount()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFirst.Click
        Try
            mybinder.Position = 0
            RecordCount()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        Try
            If mybinder.Position > 0 Then
                mybinder.Position -= 1
                RecordCount()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLast.Click
        Try
            mybinder.Position = mybinder.Count - 1
            RecordCount()
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Edit, Cancel and Delete"

    Private Sub LockEm()
        'Direct personal data lock/unlock procedure
        dtpDate.Enabled = False
        txtReason.ReadOnly = True
        txtPaid.ReadOnly = True
        txtApproved.ReadOnly = True

    End Sub

    Private Sub UnLockEm()
        'Direct personal data lock/unlock procedure
        dtpDate.Enabled = True
        txtReason.ReadOnly = False
        txtPaid.ReadOnly = False
        txtApproved.ReadOnly = False


    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        grpnavigation.Enabled = False
        ' Begins the row's edit so that Cancel can undo it; Mono's binding does not always begin it.
        If Not mybinder Is Nothing AndAlso mybinder.Count > 0 Then CType(mybinder.Current, DataRowView).BeginEdit()

        UnLockEm()
        cboNames.Enabled = False
        btnDelete.Enabled = False
        btnEdit.Enabled = False
        btnAdd.Enabled = False
        btnCancel.Enabled = True
        btnSave.Enabled = True
        dtpDate.Focus()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        LockEm()
        grpnavigation.Enabled = True

        'This procedure is necessary to break the connection between the form objects and the DataSet
        'to prevent stale data from being hung around in the memory stream.
        mybinder.CancelCurrentEdit()

        cboNames.Enabled = True
        btnSave.Enabled = False
        btnEdit.Enabled = True
        btnDelete.Enabled = True
        btnCancel.Enabled = False
        btnAdd.Enabled = True

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        'Delete a record
        Dim iresponse As DialogResult

        If mybinder.Count <> 0 Then
            ' No is the default button, so pressing Enter does not delete.
            iresponse = MessageBox.Show("Are you sure you want to delete this record?", "Confirm Deletion", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

            If iresponse = DialogResult.Yes Then
                ' The row is only marked for deletion. Save either writes the delete or, on No,
                ' RejectChanges brings the row back.
                mybinder.RemoveAt(mybinder.Position)
                RecordCount()
                Save()
            End If
        Else
            btnEdit.Enabled = False
            MessageBox.Show("The database is empty.", "No More Records", MessageBoxButtons.OK, _
               MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End If


    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        'As long as the data entry fields contain data then save
        If Me.txtHiddenEmpID.Text = "" Then
            ' A row created by AddNew has no EmpID yet. Copying the shown employee's ID into the
            ' bound hidden box gives the row its EmpID when EndCurrentEdit commits it.
            Me.txtHiddenEmpID.Text = Me.lblEmpID.Text
        End If

        If dtpDate.Text <> "" Then
            If txtPaid.Text <> "" Then
                If txtReason.Text <> "" Then
                    If txtApproved.Text <> "" Then
                        Try
                            mybinder.EndCurrentEdit()
                            cboNames.Enabled = True
                            btnEdit.Enabled = True
                            btnDelete.Enabled = True
                            btnSave.Enabled = False
                            LockEm()
                            btnCancel.Enabled = False
                            grpnavigation.Enabled = True
                        Catch ex As PayrollException
                            MessageBox.Show(ex.Message, "Payroll")
                        End Try
                    Else
                        MessageBox.Show("You must indicate whether the leave was approved by a manager.", "Approved Leave", _
            MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                        txtApproved.Focus()
                        Exit Sub
                    End If
                Else
                    MessageBox.Show("You must enter a reason for the leave.", "Reason", _
            MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                    txtReason.Focus()
                    Exit Sub
                End If

            Else
                MessageBox.Show("You must enter a leave type.", "Leave Type", _
            MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                txtPaid.Focus()
                Exit Sub
            End If

        Else
            MessageBox.Show("You must enter a date.", "Date", _
            MessageBoxButtons.OK, MessageBoxIcon.Information, _
            MessageBoxDefaultButton.Button1)
            dtpDate.Focus()
            Exit Sub
        End If

        ' Skipped when a required field was empty, so the row stays open for the user to fill in.
        ' Save then prompts whenever the data set has changes.
        LockEm()
        btnAdd.Enabled = True
        Save()

    End Sub

    Sub Save()
        'Save changes?
        Dim iResponse As DialogResult

        ' Only mempdata.DsLeaves is checked and written. Edits made through mybinder reach the
        ' database only if that is the data set getEmpLeaveData returned.
        If mempdata.DsLeaves.HasChanges() Then
            iResponse = MessageBox.Show("Do you want to save changes to the database?", _
            "Save Changes?", MessageBoxButtons.YesNo, _
            MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

            Select Case iResponse
                Case DialogResult.Yes
                    Try
                        mempdata.daLeaves.Update(mempdata.DsLeaves, "Leaves")
                        ' Marks every row unchanged, so HasChanges is False and the same changes
                        ' are not sent on the next save.
                        mempdata.DsLeaves.AcceptChanges()
                        RecordCount()

                    Catch ex As System.Exception
                        MessageBox.Show("The following Database Error occurred: " & ex.Message, _
                        "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Case DialogResult.No
                    Try
                        ' Drops rows added since the last accept and restores deleted ones.
                        mempdata.DsLeaves.RejectChanges()
                        mybinder.Position -= 1
                        RecordCount()

                    Catch ex As System.Exception
                        MessageBox.Show("The following Database Error occurred: " & ex.Message, _
                        "Update Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
            End Select
        End If

    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        'Clear the data controls

        If btnAdd.Text = "&Add" Then
            ' Runs only while the caption equals the designer text "&Add".
            grpnavigation.Enabled = False
            UnLockEm()
            ' Commits any pending edit on the current row before the new row is appended.
            mybinder.EndCurrentEdit()
            cboNames.Enabled = False
            btnCancel.Enabled = True
            btnEdit.Enabled = False
            btnDelete.Enabled = False
            btnSave.Enabled = True
            btnAdd.Enabled = False
            ' Appends an empty row and moves the position to it, so the bound controls show blank
            ' fields.
            mybinder.AddNew()
            dtpDate.Focus()

        End If


    End Sub
#End Region

#End Region

End Class
