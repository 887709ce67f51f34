Public Class PayrollCalc

    ' Instance Variables
    Private mdecHourlyRate As Decimal
    ''' <summary>
    ''' Fixed 40-hour week that AvgPay multiplies by the rate, so a rate of 12.50 gives 500.00.
    ''' </summary>
    Private mdecAvgHours As Decimal = 40
    Private mintVacAllot As Integer
    Private mintVacUsed As Integer

    ' Constructors
    Public Sub New()
        'does nothing. Note only default values are expected. 
    End Sub

    ''' <summary>
    ''' Assigns through the properties so the same range checks apply.
    ''' </summary>
    Public Sub New(ByVal decHourlyRate As Decimal, _
      ByVal intVacAllot As Integer, ByVal intVacUsed As Integer)
        'assigns values to the class variables
        Me.HourlyRate = decHourlyRate
        Me.VacAllot = intVacAllot
        Me.VacUsed = intVacUsed
    End Sub

    ' Public Properties
    Public Property HourlyRate() As Decimal
        Get
            Return mdecHourlyRate
        End Get

        Set(ByVal Value As Decimal)
            'Need to perform integrity checks here for hourly rate
            ' can not be 0
            If Value > 0 Then
                mdecHourlyRate = Value
            Else
                ' Zero and negative rates are both rejected. The second argument names the
                ' field at fault.
                Throw New PayrollException( _
                  "Hourly rate can not be 0.", "Hourly Rate")
            End If
        End Set

    End Property

    Public Property VacAllot() As Integer
        Get
            Return mintVacAllot
        End Get

        Set(ByVal Value As Integer)
            'Need to perform integrity checks here
            If Value >= 0 Then
                'value is not negative so store in class variable
                mintVacAllot = Value
            Else
                'value is negative so throw error
                Throw New PayrollException( _
                  "Vacation allowance can not be less than vacation used.", _
                  "Vacation Allowance")
            End If
        End Set
    End Property

    Public Property VacUsed() As Integer
        Get
            Return mintVacUsed
        End Get

        Set(ByVal Value As Integer)
            ' Zero is allowed. Nothing compares this with VacAllot, so VacLeft can be
            ' negative: 10 allotted and 12 used gives -2.
            If Value >= 0 Then
                mintVacUsed = Value
            Else
                Throw New PayrollException( _
                  "Vacation used can not be more than vacation allowance.", _
                  "Vacation Used")
            End If
        End Set

    End Property

    'Integrity checks removed for write only and read only 
    'properties filled in because nothing to check
    Public ReadOnly Property AvgeragePay() As Decimal
        Get
            Return Me.AvgPay()
        End Get
    End Property

    Public ReadOnly Property VacationLeft() As Integer
        Get
            Return Me.VacLeft()
        End Get
    End Property

    ' Public Methods
    Public Overridable Function AvgPay() As Decimal
        Return mdecAvgHours * mdecHourlyRate
    End Function

    Public Overridable Function VacLeft() As Integer
        ' 15 allotted and 4 used gives 11.
        Return mintVacAllot - mintVacUsed
    End Function

End Class
