''' <summary>
''' Exception for a rejected payroll value that carries the message plus the offending field's name,
''' which callers read through ProblemField.
''' </summary>
Public Class PayrollException
    Inherits System.ApplicationException

    Private mstrProblemField As String

    Public ReadOnly Property ProblemField() As String
        Get
            Return mstrProblemField
        End Get
    End Property

    Public Sub New(ByVal strMessage As String, _
      ByVal strProblemField As String)
        MyBase.New(strMessage)
        mstrProblemField = strProblemField
    End Sub
End Class
