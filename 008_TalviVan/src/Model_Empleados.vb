' Holds one employee record as flat string properties with no logic or validation, so dates,
' salary figures and identifiers all stay text until a caller converts them.
Namespace TalviVan

Public Class Model_Empleados
    Public Property ID As String
    ''' <summary>
    ''' Each Id and Name pair is stored separately, and nothing keeps the two in step.
    ''' </summary>
    Public Property DepartmentId As String
    Public Property DepartmentName As String
    Public Property JobPositionId As String
    Public Property JobPositionName As String
    Public Property periodTypeId As String
    Public Property periodTypeName As String
    Public Property WorkshiftId As String
    Public Property WorkshiftName As String
    Public Property Code As String
    Public Property Name As String
    Public Property FirstLastName As String
    Public Property SecondLastName As String
    ''' <summary>
    ''' FullName is stored rather than built from Name and the last-name fields, so it can disagree
    ''' with them.
    ''' </summary>
    Public Property FullName As String
    Public Property RFC As String
    Public Property Status As String
    Public Property StatusDescription As String
    ''' <summary>
    ''' Dates stay in whatever text format was assigned, so ordering them needs parsing unless that
    ''' format sorts correctly as text.
    ''' </summary>
    Public Property EntryDate As String
    Public Property ReEntryDate As String
    Public Property ContractType As String
    Public Property EmployeeTrustLevel As String
    Public Property UnregisteredDate As String
    Public Property EmployerRegistrationID As String
    Public Property Email As String
    Public Property CURP As String
    Public Property NSS As String
    Public Property BirthDate As String
    Public Property Phone As String
    Public Property CellPhone As String
    ''' <summary>
    ''' Salary and SBC values need explicit numeric conversion before any arithmetic.
    ''' </summary>
    Public Property DailySalary As String
    Public Property SBCFixedPart As String
    Public Property SBCVariablePart As String
    Public Property SBCMax25UMA As String
    Public Property UMF As String
    Public Property ZipCode As String
    Public Property FederalEntity As String
    Public Property Municipality As String
    Public Property Suburb As String
    Public Property Street As String
    Public Property ExteriorNumber As String
    Public Property InteriorNumber As String
    Public Property PaymentPeriodId As String
    Public Property PaymentPeriod As String
    Public Property TeleWorker As String
    Public Property CivilStatus As String
    Public Property Description As String
    ''' <summary>
    ''' As with Status and StatusDescription, updating one of this pair leaves the other unchanged.
    ''' </summary>
    Public Property Gender As String
    Public Property GenderDescription As String

End Class

End Namespace
