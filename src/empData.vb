Imports MySqlConnector
''' <summary>
''' Data tier over the payroll database. MariaDB stands in here for the SQL Server that the forms
''' were written for; db/payroll.sql holds its schema and seed data.
''' </summary>
Public Class empData

    Private Const mstrConnection As String = _
      "Server=localhost;Database=payroll;User ID=payroll;Password=payroll"

    ' Set by getEmpLeaveData. frmLeaves saves DsLeaves through daLeaves.
    Public DsLeaves As New DataSet
    Public daLeaves As MySqlDataAdapter

    Public Function getAddressData() As DataSet
        Return FillTable("SELECT * FROM Address ORDER BY EmpID", "Address")
    End Function

    Public Function getLeavesNamesData() As DataSet
        Return FillTable("SELECT EmpID, CONCAT(FirstName, ' ', LastName) AS FullName " & _
          "FROM Address ORDER BY LastName, FirstName", "Address")
    End Function

    Public Function getEmpLeaveData(ByVal empID As String) As DataSet
        daLeaves = New MySqlDataAdapter("SELECT LeaveID, EmpID, Date, Reason, PaidorUnPaid, " & _
          "Approved FROM Leaves WHERE EmpID = @EmpID ORDER BY LeaveID", mstrConnection)
        daLeaves.SelectCommand.Parameters.AddWithValue("@EmpID", empID)
        Dim cbLeaves As New MySqlCommandBuilder(daLeaves)
        DsLeaves = New DataSet
        daLeaves.Fill(DsLeaves, "Leaves")
        ' Rows added on the form belong to the employee shown.
        DsLeaves.Tables("Leaves").Columns("EmpID").DefaultValue = empID
        Return DsLeaves
    End Function

    Private Function FillTable(ByVal strSQL As String, ByVal strTable As String) As DataSet
        Dim dsData As New DataSet
        Dim daData As New MySqlDataAdapter(strSQL, mstrConnection)
        daData.Fill(dsData, strTable)
        Return dsData
    End Function

End Class
