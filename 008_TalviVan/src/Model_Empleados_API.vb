' Holds one employee record as a flat set of string properties, grouped into main, personal,
' address and additional data. There are no methods or checks, every property starts as Nothing
' until assigned, and nothing links one field to another.
Namespace TalviVan
Public Class Model_Empleados_API
    'Información principal
    Public Property ID As String
    ''' <summary>
    ''' Identifiers and display names are kept as separate pairs here and below (department, job
    ''' position, period type, workshift, status, gender). No code keeps a pair consistent, so
    ''' changing one half leaves the other as it was.
    ''' </summary>
    Public Property DepartmentId As String
    Public Property DepartmentName As String
    Public Property JobPositionId As String
    Public Property JobPositionName As String
    Public Property periodTypeId As String
    Public Property PeriodTypeName As String
    Public Property WorkshiftId As String
    Public Property WorkshiftName As String
    Public Property Code As String
    Public Property Name As String
    Public Property FirstLastName As String
    Public Property SecondLastName As String
    Public Property FullName As String
    Public Property RFC As String
    Public Property Status As String
    Public Property StatusDescription As String
    ''' <summary>
    ''' Dates are plain strings with no enforced format, so sorting or comparing EntryDate,
    ''' ReEntryDate or UnregisteredDate needs parsing by the caller first.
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
    'Datos Personales
    Public Property BirthDate As String
    Public Property Phone As String
    Public Property Cellphone As String
    ''' <summary>
    ''' Salary and SBC amounts are also strings. Convert them before any arithmetic, and expect
    ''' Nothing when a value was never set.
    ''' </summary>
    Public Property DailySalary As String
    Public Property SBCFixedPart As String
    Public Property SBCVariablePart As String
    Public Property SBCMax25UMA As String
    Public Property UMF As String
    'Dirección
    Public Property ZipCode As String
    Public Property FederalEntity As String
    Public Property Municipality As String
    Public Property Suburb As String
    Public Property Street As String
    Public Property ExteriorNumber As String
    Public Property InteriorNumber As String
    'Información adicional
    Public Property PaymentPeriodId As String
    Public Property PaymentPeriod As String
    Public Property Teleworker As String
    Public Property CivilStatus As String
    Public Property Gender As String
    Public Property GenderDescription As String
    ''' <summary>
    ''' These members start in lower camel case unlike most others. Renaming them changes property
    ''' names that any name-based mapping would depend on.
    ''' </summary>
    Public Property bankName As String
    Public Property bankAccount As String
    Public Property bankBranchNumber As String
    Public Property salaryZoneName As String
    Public Property benefitTypeName As String
    Public Property contractTypeName As String
    Public Property employeeTrustLevelName As String
    Public Property employerCode As String
    Public Property regimeTypeName As String
    Public Property contributionBaseName As String
    Public Property ImmediateLeaderName As String
End Class
End Namespace
