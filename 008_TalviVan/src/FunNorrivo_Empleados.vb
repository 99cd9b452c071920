Imports Newtonsoft.Json
Imports Tempo_API_Contpaq

Namespace TalviVan
''' <summary>
''' Groups the employee synchronisation routines. Both public functions share one pipeline: await
''' the employee list from Tempo_API_Contpaq.Norrivo.Empleados, check the raw response, deserialize
''' it into Model_Empleados, concatenate one large command string with a block per employee, and run
''' that string once through Ejecutar_AfectacionDevuelveString. The connection is chosen by
''' ini_Ad.NombreDelSistemaChecador and ini_Ad.BaseDatosInstanciaTalviVan. The update path then
''' calls the private helper, which handles stored rows the API no longer returned.
''' </summary>
Module FunNorrivo_Empleados
    ''' <summary>
    ''' Finds rows stored for the company whose ID is absent from mdl and runs one batch that uses
    ''' their RFC. Its only shown caller is ObtenerEmpleadosActualizaAsync, inside its non-Nothing
    ''' guard, so mdl always has a value there. A Nothing list would make the inner For Each throw a
    ''' NullReferenceException. Nothing is returned, and the result of the executed batch is
    ''' discarded.
    ''' </summary>
    Private Sub Afectar_EmpleadosNoExistentes(ByVal mdl As List(Of Model_Empleados), ByVal idEmpresa As String)
        ' Accumulates the fragments for every missing employee so the database is hit once at the
        ' end. It stays empty when every stored row is matched, and the length test before
        ' execution relies on that.
        Dim Afecta_Empleados As String = String.Empty

        ' Reads the stored employees of one company: a fixed query text followed by idEmpresa
        ' passed through TextoSQL, run on the same configured system and instance as the batches.
        ' Only Tables(0) is read below, so the query's first result set must hold the ID and RFC
        ' columns.
        Dim dsEmpleados As DataSet = Obtener_dsDeSQL(DialogTextReader.GetDecodedText(188335287, 1853852068, 19468015), DialogTextReader.GetDecodedText(1239784925, 1853852068, 19468233), DialogTextReader.GetDecodedText(1842290834, 1853851720, 19468261) & TextoSQL(idEmpresa), DialogTextReader.GetDecodedText(1650215032, 1853851720, 19468233), ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, True)
        ' Every stored row is checked against the full API list, so the cost grows with rows times
        ' list size. For example, 500 rows against 500 employees gives 250,000 comparisons.
        For Each row As DataRow In dsEmpleados.Tables(0).Rows
            ' Reset for each row so that a match found for an earlier row cannot leak into this
            ' one.
            Dim EmpleadoExiste As Boolean = False
            ' CStr on a DBNull cell raises InvalidCastException, so the identifier column is
            ' assumed to be filled in every returned row. A failure here aborts the whole
            ' reconciliation before anything is executed.
            Dim idEmployeePers As String = CStr(row(DialogTextReader.GetDecodedText(994547403, 1853851732, 19468237)))
            ' The RFC is read up front because it, not the identifier, is the value written into
            ' the fragment for a missing employee.
            Dim RFCEmployee As String = CStr(row(DialogTextReader.GetDecodedText(467953938, 1853851772, 19468257)))

            ' Linear scan with no early exit. The flag only ever turns True, so duplicates in the
            ' API list do not change the outcome.
            For Each _model As Model_Empleados In mdl
                ' Plain string equality on the identifier, so values that differ only in
                ' formatting (for example "7" and "07") count as different employees.
                If _model.ID = idEmployeePers Then
                    EmpleadoExiste = True
                End If
            Next
            ' Only unmatched rows produce output. Example: stored IDs 1, 2, 3 and API IDs 1, 3
            ' leave only row 2, so three fragments carrying row 2's RFC are appended, and one
            ' execution follows.
            If EmpleadoExiste = False Then
                ' The first two fragments carry no employee data and are repeated for every
                ' missing row. They precede the RFC-bearing fragment in a fixed order.
                Afecta_Empleados &= DialogTextReader.GetDecodedText(1926248636, 1853851854, 19468187)
                Afecta_Empleados &= DialogTextReader.GetDecodedText(1452406938, 1853851888, 19468259)
                ' The RFC goes through TextoSQL and sits between two fixed fragments, as the
                ' employee values do in the public functions.
                Afecta_Empleados &= DialogTextReader.GetDecodedText(276347117, 1853851830, 19468279) & TextoSQL(RFCEmployee) & DialogTextReader.GetDecodedText(1568886289, 1853851838, 19468225)
            End If

        Next

        ' Skips the database call entirely when every stored employee is still present in the API
        ' list.
        If Afecta_Empleados.Length > 0 Then
            ' The string this call returns is ignored. Unlike the public functions, the caller
            ' gets no report from this batch.
            Ejecutar_AfectacionDevuelveString(Afecta_Empleados, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, DialogTextReader.GetDecodedText(1164051109, 1853851834, 19468237))
        End If
    End Sub

    ''' <summary>
    ''' Initial load of a company's employees. The function fetches the list, and for each employee
    ''' it appends two fragment groups keyed by the company and employee ID, each listing the same
    ''' fields in the same order. It executes the whole text once and returns the executor's string.
    ''' It returns an empty string when the response is empty, fails validation or deserializes to
    ''' Nothing. Callers must await it, and the message box it can show makes it a UI-thread
    ''' routine.
    ''' </summary>
    Public Async Function ObtenerEmpleadosInicioAsync(tokenAut As String, instanceID As String, baseURL As String, keySuscription As String, ByVal idEmpresaRegistrada As String) As Task(Of String)

        ' Default result. It is only replaced when a list was obtained and the batch was executed.
        Dim Actualizar_Inicio_Empleados As String = String.Empty

        ' The only network call. All four credential and endpoint arguments are passed through
        ' unchanged, and exceptions it raises propagate out of the returned Task.
        Dim _response = Await Tempo_API_Contpaq.Norrivo.Empleados.ObtenerEmpleadosAsync(tokenAut, instanceID, baseURL, keySuscription)
        ' A fresh helper instance per call, used both to validate the raw JSON and to report API
        ' errors.
        Dim funPers As New Funciones_Norrivo
        ' Deliberately left unassigned here. Each branch of the following If assigns it, and the
        ' Nothing test after it decides whether any SQL text is built.
        Dim listaEmpleados As List(Of Model_Empleados)

        ' In Visual Basic, comparing a String with Nothing treats Nothing as an empty string, so
        ' both operands are True for a null or empty response. The non-short-circuit Or evaluates
        ' both, which is harmless here. The user sees a modal warning and no data is written.
        If _response = String.Empty Or _response = Nothing Then
            MsgBox(EmbeddedTextDecoder01.LoadCachedResourceText01(869344729, 701380809, 551976812), MsgBoxStyle.Exclamation, EmbeddedTextDecoder01.LoadCachedResourceText01(1436391932, 701380665, 551976806))
            listaEmpleados = Nothing
        ElseIf funPers.Validar_JsonToClass(Of Model_Empleados_API)(_response) = EmbeddedTextDecoder01.LoadCachedResourceText01(1070747427, 701380655, 551976828) Then 'Procedimiento normal.
            ' Reached only when the validation helper returned the expected marker text. The body
            ' is parsed as a JSON array of employees. Malformed JSON makes JsonConvert throw, and
            ' a literal null body yields Nothing, which the later guard skips.
            listaEmpleados = JsonConvert.DeserializeObject(Of List(Of Model_Empleados))(_response)
        Else
            'En caso de que exista un error del API, se deberá mandar a llamar la clase de manejador, siempre y cuando NO se guarden en la base de datos de TalviVan
            funPers.ControlErrores_Respuesta(_response)
            ' Clearing the list here is what stops the error body from reaching the SQL-building
            ' loop below.
            listaEmpleados = Nothing
        End If

        ' Single gate for all database work. When the list is Nothing the function returns the
        ' empty default without touching the database. An empty list still runs the loop zero
        ' times and executes the starting text alone.
        If Not listaEmpleados Is Nothing Then
            ' Starting text of the batch. Every employee appends its blocks to this one string, so
            ' its size grows linearly with the number of employees.
            Dim BuscarEmpleados_Creados_Inicio As String = EmbeddedTextDecoder01.LoadCachedResourceText01(21597419, 701380655, 551976822)
            ' Per-employee block layout: a key fragment with company and ID, seven fixed
            ' fragments, the full field list, the company again and a closing fragment. A second
            ' key fragment follows, then nine fixed fragments, the same field list, the company
            ' and another closing fragment. Changing a field means changing both lists
            ' identically.
            For Each item In listaEmpleados
                ' The first block is keyed by both the registered company and the API employee ID,
                ' so the same ID under two companies is treated separately.
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(1045605936, 701381025, 551976712) & TextoSQL(idEmpresaRegistrada) & EmbeddedTextDecoder01.LoadCachedResourceText01(477924489, 701381019, 551976800) & TextoSQL(item.ID) & EmbeddedTextDecoder01.LoadCachedResourceText01(500473084, 701381001, 551976804)
                ' Fragments 57 to 63 carry no values and must stay in this order between the key
                ' fragment and the field list.
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(1428332558, 701376209, 551976542)
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(1311863531, 701376307, 551976552)
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(1296686851, 701375551, 551976562)
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(506706585, 701375757, 551976516)
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(557627453, 701374997, 551976862)
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(623326430, 701375447, 551976904)
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(231219285, 701375441, 551976816)
                ' Each value is preceded by its own fixed fragment and passed through TextoSQL.
                ' This group covers ID, department, job position and period type, and every value
                ' depends on its position in the sequence.
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(1074652027, 701375455, 551976820) & TextoSQL(item.ID) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1664435880, 701375449, 551976816) & TextoSQL(item.DepartmentId) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1988164986, 701375427, 551976816) & TextoSQL(item.DepartmentName) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1336048709, 701375435, 551976830) & TextoSQL(item.JobPositionId) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1730401157, 701375283, 551976830) & TextoSQL(item.JobPositionName) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(270342226, 701375291, 551976830) & TextoSQL(item.periodTypeId) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(2078797423, 701375269, 551976816) & TextoSQL(item.periodTypeName) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(2109392539, 701375265, 551976818)
                ' Second group: workshift, Code, the name parts, RFC and both status fields, in
                ' the order the fixed fragments expect.
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(142753885, 701375273, 551976830) & TextoSQL(item.WorkshiftId) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1155662561, 701375261, 551976826) & TextoSQL(item.WorkshiftName) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(678081462, 701375237, 551976830) & TextoSQL(item.Code) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(706295428, 701375243, 551976828) & TextoSQL(item.Name) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(681922821, 701375345, 551976828) & TextoSQL(item.FirstLastName) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1343991750, 701375335, 551976828) & TextoSQL(item.SecondLastName) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(627043303, 701375341, 551976828) & TextoSQL(item.FullName) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(999991322, 701375315, 551976828) & TextoSQL(item.RFC) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1329972038, 701375321, 551976828) & TextoSQL(item.Status) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(105866977, 701375297, 551976830) & TextoSQL(item.StatusDescription) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(285880416, 701375309, 551976818)
                ' Third group: entry, re-entry and unregistered dates, contract type, trust level,
                ' employer registration, e-mail and CURP. They are all sent through TextoSQL as
                ' they arrive from the API, with no local date or length handling.
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(1638638902, 701374645, 551976830) & TextoSQL(item.EntryDate) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1725724869, 701374651, 551976828) & TextoSQL(item.ReEntryDate) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(244545300, 701374625, 551976828) & TextoSQL(item.ContractType) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1088743530, 701374615, 551976828) & TextoSQL(item.EmployeeTrustLevel) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1430610884, 701374619, 551976826) & TextoSQL(item.UnregisteredDate) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1235430789, 701374595, 551976830) & TextoSQL(item.EmployerRegistrationID) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1181420038, 701374711, 551976826) & TextoSQL(item.Email) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(935041051, 701374717, 551976828) & TextoSQL(item.CURP) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(817250124, 701374715, 551976820)
                ' Fourth group: NSS, birth date, phones, the salary figures (DailySalary,
                ' SBCFixedPart, SBCVariablePart, SBCMax25UMA), UMF and the address down to Suburb.
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(989694068, 701374691, 551976830) & TextoSQL(item.NSS) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1096418334, 701374699, 551976830) & TextoSQL(item.BirthDate) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(839455850, 701374673, 551976828) & TextoSQL(item.Phone) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(135759118, 701374663, 551976828) & TextoSQL(item.CellPhone) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1840762020, 701374671, 551976830) & TextoSQL(item.DailySalary) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1453573433, 701374519, 551976830) & TextoSQL(item.SBCFixedPart) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(361177741, 701374527, 551976830) & TextoSQL(item.SBCVariablePart) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1730306172, 701374501, 551976828) & TextoSQL(item.SBCMax25UMA) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1073248591, 701374509, 551976830) & TextoSQL(item.UMF) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(325427405, 701374485, 551976830) & TextoSQL(item.ZipCode) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(353833420, 701374491, 551976828) & TextoSQL(item.FederalEntity) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(2083205284, 701374467, 551976830) & TextoSQL(item.Municipality) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1415301206, 701374475, 551976830) & TextoSQL(item.Suburb) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1073957493, 701374473, 551976820)
                ' Fifth group: street and house numbers, the payment period pair, TeleWorker and
                ' CivilStatus.
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(176366778, 701374591, 551976828) & TextoSQL(item.Street) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1445266404, 701374567, 551976830) & TextoSQL(item.ExteriorNumber) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(203473945, 701374573, 551976828) & TextoSQL(item.InteriorNumber) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1583587436, 701374549, 551976830) & TextoSQL(item.PaymentPeriodId) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(209052537, 701374557, 551976830) & TextoSQL(item.PaymentPeriod) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(2078425262, 701374533, 551976830) & TextoSQL(item.TeleWorker) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1011256100, 701374541, 551976830) & TextoSQL(item.CivilStatus) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1384175286, 701374539, 551976820)
                ' Last group of the first field list: Description, Gender and GenderDescription,
                ' followed by a closing fragment.
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(1681264587, 701374897, 551976828) & TextoSQL(item.Description) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(2058287962, 701374905, 551976830) & TextoSQL(item.Gender) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(61237650, 701374881, 551976830) & TextoSQL(item.GenderDescription) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(2034838829, 701374893, 551976818)
                ' The company identifier is appended after the field list, so each first-block
                ' record is tied to idEmpresaRegistrada and not to any company value from the API.
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(169464100, 701374891, 551976820) & TextoSQL(idEmpresaRegistrada) & EmbeddedTextDecoder01.LoadCachedResourceText01(203881054, 701374879, 551976826)
                ' Fragments 119 and 120 are fixed and separate the first block from the second one
                ' for the same employee.
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(818254718, 701374853, 551976828)
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(1559167504, 701374973, 551976814)
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(146131192, 701374745, 551976722) & TextoSQL(idEmpresaRegistrada) & EmbeddedTextDecoder01.LoadCachedResourceText01(581245243, 701374835, 551976800) & TextoSQL(item.ID) & EmbeddedTextDecoder01.LoadCachedResourceText01(651846816, 701374845, 551976816)
                ' Nine value-free fragments (122 to 129) come before the repeated field list.
                ' Unlike the first block, this block has nine rather than seven.
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(2041414255, 701378123, 551976516)
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(338191526, 701377685, 551976528)
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(1840468142, 701377931, 551976556)
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(1152743999, 701377253, 551976544)
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(238660710, 701377517, 551976574)
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(1391362907, 701376679, 551976896)
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(244148437, 701376671, 551976814)
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(1651229918, 701376665, 551976816)
                ' Same field order as the group that opens the first block: ID, department, job
                ' position and period type, each after its own fragment.
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(187714418, 701376647, 551976820) & TextoSQL(item.ID) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(613002106, 701376641, 551976816) & TextoSQL(item.DepartmentId) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(502146811, 701376651, 551976816) & TextoSQL(item.DepartmentName) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(713569685, 701376755, 551976830) & TextoSQL(item.JobPositionId) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1264481709, 701376763, 551976830) & TextoSQL(item.JobPositionName) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(814136973, 701376739, 551976830) & TextoSQL(item.periodTypeId) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1531471440, 701376749, 551976816) & TextoSQL(item.periodTypeName) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1696859421, 701376745, 551976818)
                ' Mirrors the second group of the first block: workshift, Code, the name parts,
                ' RFC and status.
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(727471922, 701376721, 551976830) & TextoSQL(item.WorkshiftId) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1539725710, 701376709, 551976826) & TextoSQL(item.WorkshiftName) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(684376791, 701376717, 551976830) & TextoSQL(item.Code) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1386381288, 701376563, 551976828) & TextoSQL(item.Name) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(81799442, 701376569, 551976828) & TextoSQL(item.FirstLastName) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1089574146, 701376559, 551976828) & TextoSQL(item.SecondLastName) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(2025576773, 701376533, 551976828) & TextoSQL(item.FullName) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(91980054, 701376539, 551976828) & TextoSQL(item.RFC) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(558938867, 701376513, 551976828) & TextoSQL(item.Status) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1621302751, 701376521, 551976830) & TextoSQL(item.StatusDescription) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(372292521, 701376629, 551976818)
                ' Mirrors the third group of the first block: dates, contract data, employer
                ' registration, e-mail and CURP.
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(264444324, 701376637, 551976830) & TextoSQL(item.EntryDate) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(563925813, 701376611, 551976828) & TextoSQL(item.ReEntryDate) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1489012505, 701376617, 551976828) & TextoSQL(item.ContractType) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(169342992, 701376607, 551976828) & TextoSQL(item.EmployeeTrustLevel) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1189196575, 701376579, 551976826) & TextoSQL(item.UnregisteredDate) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(369980168, 701376587, 551976830) & TextoSQL(item.EmployerRegistrationID) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(286741179, 701376959, 551976826) & TextoSQL(item.Email) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1061966477, 701376933, 551976828) & TextoSQL(item.CURP) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1979286655, 701376931, 551976820)
                ' Mirrors the fourth group of the first block: NSS through Suburb, salary figures
                ' included.
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(1179981422, 701376939, 551976830) & TextoSQL(item.NSS) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(722964288, 701376915, 551976830) & TextoSQL(item.BirthDate) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(831867505, 701376921, 551976828) & TextoSQL(item.Phone) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1356357354, 701376911, 551976828) & TextoSQL(item.CellPhone) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(143275707, 701377015, 551976830) & TextoSQL(item.DailySalary) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1450198635, 701377023, 551976830) & TextoSQL(item.SBCFixedPart) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1454011537, 701376999, 551976830) & TextoSQL(item.SBCVariablePart) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1705958309, 701377005, 551976828) & TextoSQL(item.SBCMax25UMA) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1394599048, 701376981, 551976830) & TextoSQL(item.UMF) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1919764964, 701376989, 551976830) & TextoSQL(item.ZipCode) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1526158104, 701376963, 551976828) & TextoSQL(item.FederalEntity) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(972012844, 701376971, 551976830) & TextoSQL(item.Municipality) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1615791923, 701376819, 551976830) & TextoSQL(item.Suburb) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(72474938, 701376817, 551976820)
                ' Mirrors the fifth group of the first block: street, house numbers, payment
                ' period, TeleWorker and CivilStatus.
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(590892577, 701376807, 551976828) & TextoSQL(item.Street) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(814798554, 701376815, 551976830) & TextoSQL(item.ExteriorNumber) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(956913569, 701376789, 551976828) & TextoSQL(item.InteriorNumber) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1665441946, 701376797, 551976830) & TextoSQL(item.PaymentPeriodId) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1851777970, 701376773, 551976830) & TextoSQL(item.PaymentPeriod) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1317800259, 701376781, 551976830) & TextoSQL(item.TeleWorker) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(867685711, 701376885, 551976830) & TextoSQL(item.CivilStatus) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(444240742, 701376883, 551976820)
                ' Mirrors the sixth group of the first block: description and gender fields.
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(1178525142, 701376889, 551976828) & TextoSQL(item.Description) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(371245582, 701376865, 551976830) & TextoSQL(item.Gender) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1565865375, 701376873, 551976830) & TextoSQL(item.GenderDescription) &
                    EmbeddedTextDecoder01.LoadCachedResourceText01(1638222631, 701376853, 551976818)
                ' The company is appended again so the second record carries idEmpresaRegistrada
                ' as well.
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(1649309331, 701376851, 551976820) & TextoSQL(idEmpresaRegistrada) & EmbeddedTextDecoder01.LoadCachedResourceText01(138996669, 701376839, 551976826)
                ' Closing fragment for this employee. The next iteration appends directly after
                ' it.
                BuscarEmpleados_Creados_Inicio &= EmbeddedTextDecoder01.LoadCachedResourceText01(1892309878, 701376845, 551976828)
            Next

            ' One execution for the whole list, so N employees cost a single round trip. Its
            ' returned string becomes the function result unchanged.
            Actualizar_Inicio_Empleados = Ejecutar_AfectacionDevuelveString(BuscarEmpleados_Creados_Inicio, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, EmbeddedTextDecoder01.LoadCachedResourceText01(110884829, 701376841, 551976818))
        End If
        ' Either the executor's string or the empty default when no usable list was obtained.
        Return Actualizar_Inicio_Empleados

    End Function

    ''' <summary>
    ''' Update pass for a company's employees. It fetches and validates the list as the initial load
    ''' does, but builds a different per-employee layout. That layout is a keyed block with the full
    ''' field list, then a block keyed by ID alone whose field order differs. Last comes a branch on
    ''' Status: a short fixed text, or a subset of personal fields. After one batch execution it
    ''' calls Afectar_EmpleadosNoExistentes for stored employees the API omitted, and it returns the
    ''' batch's result string.
    ''' </summary>
    Public Async Function ObtenerEmpleadosActualizaAsync(tokenAut As String, instanceID As String, baseURL As String, keySuscription As String, ByVal idEmpresaRegistrada As String) As Task(Of String)

        ' Holds the executor's result. It stays empty when the response is rejected or the list is
        ' Nothing.
        Dim Afecta_Empleados As String = String.Empty

        ' Same endpoint and arguments as the initial load, so both functions receive the same
        ' employee JSON.
        Dim _response = Await Tempo_API_Contpaq.Norrivo.Empleados.ObtenerEmpleadosAsync(tokenAut, instanceID, baseURL, keySuscription)
        Dim funPers As New Funciones_Norrivo
        Dim listaEmpleados As List(Of Model_Empleados)

        ' Null and empty responses are treated alike, for the same String-versus-Nothing reason as
        ' in the initial load, and only produce a warning box.
        If _response = String.Empty Or _response = Nothing Then
            MsgBox(EmbeddedTextDecoder11.LoadCachedResourceText11(1299647138, 1658787141, 1935151864), MsgBoxStyle.Exclamation, EmbeddedTextDecoder11.LoadCachedResourceText11(930159446, 1658787157, 1935151858))
            listaEmpleados = Nothing
        ElseIf funPers.Validar_JsonToClass(Of Model_Empleados_API)(_response) = EmbeddedTextDecoder11.LoadCachedResourceText11(1556906587, 1658787167, 1935151848) Then 'Procedimiento normal.
            ' Parsing happens before any other change to _response, so listaEmpleados holds the
            ' API data as received.
            listaEmpleados = JsonConvert.DeserializeObject(Of List(Of Model_Empleados))(_response)
            _response = _response.Replace(EmbeddedTextDecoder11.LoadCachedResourceText11(935914876, 1658787169, 1935151848), EmbeddedTextDecoder11.LoadCachedResourceText11(655459134, 1658787189, 1935151854))
        Else
            'En caso de que exista un error del API, se deberá mandar a llamar la clase de manejador, siempre y cuando NO se guarden en la base de datos de TalviVan
            funPers.ControlErrores_Respuesta(_response)
            ' Leaving the list as Nothing skips both the batch and the reconciliation helper.
            listaEmpleados = Nothing
        End If

        ' The reconciliation helper is called only inside this guard, which is what guarantees it
        ' a non-Nothing list.
        If Not listaEmpleados Is Nothing Then
            ' Starting text of the update batch. Each employee appends its blocks to it in turn.
            Dim Actualizar_Inicio_Empleados As String = EmbeddedTextDecoder11.LoadCachedResourceText11(1816343915, 1658787129, 1935151790)
            ' Per employee, the layout is: the full field list keyed by company and ID, a block
            ' keyed by ID alone with its own field order, then a status-dependent tail and a
            ' closing fragment.
            For Each item In listaEmpleados
                ' The first block is keyed by company plus employee ID, as in the initial load.
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(240082487, 1658787263, 1935151772) & TextoSQL(idEmpresaRegistrada) & EmbeddedTextDecoder11.LoadCachedResourceText11(399243440, 1658786901, 1935151860) & TextoSQL(item.ID) & EmbeddedTextDecoder11.LoadCachedResourceText11(808751603, 1658786919, 1935151856)
                ' Fragments 218 to 224 carry no values and set up the first field list.
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(945600626, 1658786575, 1935152074)
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(911953824, 1658786349, 1935152124)
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(1528433191, 1658786089, 1935152102)
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(819616807, 1658786011, 1935152080)
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(1570922474, 1658785731, 1935151626)
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(194568879, 1658785281, 1935151708)
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(246340437, 1658785295, 1935151844)
                ' This first field list uses the same order as the initial load's lists, from ID
                ' through GenderDescription, so the fixed fragments must match that order.
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(534165897, 1658785289, 1935151840) & TextoSQL(item.ID) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1158997079, 1658785303, 1935151844) & TextoSQL(item.DepartmentId) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1108211762, 1658785309, 1935151844) & TextoSQL(item.DepartmentName) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(394870534, 1658785317, 1935151850) & TextoSQL(item.JobPositionId) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1254457011, 1658785325, 1935151850) & TextoSQL(item.JobPositionName) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(491786387, 1658785333, 1935151850) & TextoSQL(item.periodTypeId) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1731283222, 1658785331, 1935151844) & TextoSQL(item.periodTypeName) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(845594375, 1658785343, 1935151846)
                ' Workshift, Code, the name parts, RFC and status, after their own fragments.
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(1029112995, 1658785479, 1935151850) & TextoSQL(item.WorkshiftId) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(765978856, 1658785483, 1935151854) & TextoSQL(item.WorkshiftName) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1783453051, 1658785491, 1935151850) & TextoSQL(item.Code) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(140614131, 1658785509, 1935151848) & TextoSQL(item.Name) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1271417622, 1658785519, 1935151848) & TextoSQL(item.FirstLastName) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(865188582, 1658785521, 1935151848) & TextoSQL(item.SecondLastName) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(766162121, 1658785531, 1935151848) & TextoSQL(item.FullName) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(883336101, 1658785421, 1935151848) & TextoSQL(item.RFC) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1535573436, 1658785431, 1935151848) & TextoSQL(item.Status) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(2020724523, 1658785439, 1935151850) & TextoSQL(item.StatusDescription) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1788667975, 1658785435, 1935151846)
                ' Dates, contract data, employer registration, e-mail and CURP, all passed through
                ' TextoSQL.
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(1610271227, 1658785443, 1935151850) & TextoSQL(item.EntryDate) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(165301511, 1658785461, 1935151848) & TextoSQL(item.ReEntryDate) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(294053545, 1658785471, 1935151848) & TextoSQL(item.ContractType) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1301259047, 1658785089, 1935151848) & TextoSQL(item.EmployeeTrustLevel) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(628548347, 1658785109, 1935151854) & TextoSQL(item.UnregisteredDate) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1494324775, 1658785117, 1935151850) & TextoSQL(item.EmployerRegistrationID) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(177913807, 1658785121, 1935151854) & TextoSQL(item.Email) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(2010075771, 1658785131, 1935151848) & TextoSQL(item.CURP) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(496149535, 1658785141, 1935151840)
                ' NSS, birth date, phones, salary figures, UMF and address parts down to Suburb.
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(68096265, 1658785149, 1935151850) & TextoSQL(item.NSS) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(761649207, 1658785029, 1935151850) & TextoSQL(item.BirthDate) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(863961578, 1658785039, 1935151848) & TextoSQL(item.Phone) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(257529157, 1658785041, 1935151848) & TextoSQL(item.CellPhone) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(167000978, 1658785049, 1935151850) & TextoSQL(item.DailySalary) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1118621604, 1658785057, 1935151850) & TextoSQL(item.SBCFixedPart) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1308245782, 1658785065, 1935151850) & TextoSQL(item.SBCVariablePart) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(861218674, 1658785075, 1935151848) & TextoSQL(item.SBCMax25UMA) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1233133322, 1658785083, 1935151850) & TextoSQL(item.UMF) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(841119614, 1658785219, 1935151850) & TextoSQL(item.ZipCode) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1647971236, 1658785237, 1935151848) & TextoSQL(item.FederalEntity) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1650739594, 1658785245, 1935151850) & TextoSQL(item.Municipality) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1490796465, 1658785253, 1935151850) & TextoSQL(item.Suburb) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(272022211, 1658785255, 1935151840)
                ' Street, house numbers, payment period, TeleWorker and CivilStatus.
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(335494789, 1658785257, 1935151848) & TextoSQL(item.Street) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1060215238, 1658785265, 1935151850) & TextoSQL(item.ExteriorNumber) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1596605126, 1658785275, 1935151848) & TextoSQL(item.InteriorNumber) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(502307839, 1658785155, 1935151850) & TextoSQL(item.PaymentPeriodId) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1425460511, 1658785163, 1935151850) & TextoSQL(item.PaymentPeriod) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(2106826446, 1658785171, 1935151850) & TextoSQL(item.TeleWorker) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(6261745, 1658785179, 1935151850) & TextoSQL(item.CivilStatus) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(16386633, 1658785189, 1935151840)
                ' Description and the gender pair close the first field list.
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(854571519, 1658785199, 1935151848) & TextoSQL(item.Description) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(967379121, 1658785207, 1935151850) & TextoSQL(item.Gender) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(392929232, 1658785215, 1935151850) & TextoSQL(item.GenderDescription) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1342010273, 1658785211, 1935151846)
                ' The company identifier ties this first record to idEmpresaRegistrada.
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(132873626, 1658784837, 1935151840) & TextoSQL(idEmpresaRegistrada) & EmbeddedTextDecoder11.LoadCachedResourceText11(388039168, 1658784841, 1935151854)
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(1121613353, 1658784875, 1935151808)
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(1178444509, 1658784887, 1935151846)
                ' This second block is keyed by the employee ID only, with no company value,
                ' unlike every other key fragment in the module.
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(475781604, 1658784935, 1935151698) & TextoSQL(item.ID) & EmbeddedTextDecoder11.LoadCachedResourceText11(1668276216, 1658784941, 1935151844)
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(891566014, 1658784627, 1935151788)
                ' The second field list starts at DepartmentId and has its own order. ID is
                ' deferred to the end of the list, and Code and UnregisteredDate do not appear at
                ' all. Each value must stay next to the fragment written for it.
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(175985192, 1658784553, 1935151828) & TextoSQL(item.DepartmentId) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(403541866, 1658784741, 1935151830) & TextoSQL(item.DepartmentName) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(447146184, 1658784647, 1935151808) & TextoSQL(item.JobPositionId) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(390717262, 1658784693, 1935151820) & TextoSQL(item.JobPositionName) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(2131182242, 1658784689, 1935151846)
                ' Period type, workshift and Name. Code is skipped between WorkshiftName and Name
                ' here.
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(1405275730, 1658784345, 1935151818) & TextoSQL(item.periodTypeId) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1781457814, 1658784267, 1935151824) & TextoSQL(item.periodTypeName) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(2073423444, 1658784297, 1935151868) & TextoSQL(item.WorkshiftId) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(2073728346, 1658784471, 1935151812) & TextoSQL(item.WorkshiftName) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(53543054, 1658784491, 1935151870) & TextoSQL(item.Name) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1074184219, 1658784497, 1935151844)
                ' Last names, full name, RFC, status pair and EntryDate.
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(1871359356, 1658784421, 1935151822) & TextoSQL(item.FirstLastName) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(932762296, 1658784075, 1935151820) & TextoSQL(item.SecondLastName) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1363646013, 1658784127, 1935151822) & TextoSQL(item.FullName) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1532302337, 1658784021, 1935151860) & TextoSQL(item.RFC) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1935171145, 1658784043, 1935151868) & TextoSQL(item.Status) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1526353137, 1658784231, 1935151830) & TextoSQL(item.StatusDescription) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(822409785, 1658784129, 1935151808) & TextoSQL(item.EntryDate) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(601692844, 1658784143, 1935151844)
                ' Re-entry date, contract data and EmployerRegistrationID. UnregisteredDate is
                ' left out of this list.
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(597303336, 1658784177, 1935151816) & TextoSQL(item.ReEntryDate) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1988312217, 1658783833, 1935151818) & TextoSQL(item.ContractType) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1384099239, 1658783757, 1935151822) & TextoSQL(item.EmployeeTrustLevel) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1789741843, 1658783943, 1935151832) & TextoSQL(item.EmployerRegistrationID) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(2109480863, 1658783963, 1935151870) & TextoSQL(item.Email) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(475565016, 1658783987, 1935151866) & TextoSQL(item.CURP) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(821068424, 1658783995, 1935151850)
                ' NSS, birth date, phones and the four salary figures.
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(388456261, 1658783895, 1935151862) & TextoSQL(item.NSS) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1667957979, 1658783557, 1935151820) & TextoSQL(item.BirthDate) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1944088779, 1658783589, 1935151810) & TextoSQL(item.Phone) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1631610668, 1658783611, 1935151868) & TextoSQL(item.CellPhone) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(119665977, 1658783533, 1935151816) & TextoSQL(item.DailySalary) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1222173433, 1658783683, 1935151868) & TextoSQL(item.SBCFixedPart) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(72680321, 1658783721, 1935151812) & TextoSQL(item.SBCVariablePart) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1819079074, 1658783627, 1935151808) & TextoSQL(item.SBCMax25UMA) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1739848527, 1658783639, 1935151846)
                ' UMF, the whole address and PaymentPeriodId.
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(570188901, 1658783651, 1935151862) & TextoSQL(item.UMF) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1487348334, 1658783679, 1935151862) & TextoSQL(item.ZipCode) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1335604055, 1658783315, 1935151870) & TextoSQL(item.FederalEntity) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1524536223, 1658783357, 1935151808) & TextoSQL(item.Municipality) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(188631819, 1658783251, 1935151868) & TextoSQL(item.Suburb) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1122064551, 1658783285, 1935151864) & TextoSQL(item.Street) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1049059528, 1658783449, 1935151822) & TextoSQL(item.ExteriorNumber) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(674202169, 1658783373, 1935151822) & TextoSQL(item.InteriorNumber) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(557263101, 1658783415, 1935151816) & TextoSQL(item.PaymentPeriodId) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(2050777854, 1658783421, 1935151844)
                ' PaymentPeriod, TeleWorker, CivilStatus, Description and the gender pair end the
                ' second list.
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(59927017, 1658783085, 1935151826) & TextoSQL(item.PaymentPeriod) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(499972088, 1658782993, 1935151822) & TextoSQL(item.TeleWorker) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(682911111, 1658783039, 1935151812) & TextoSQL(item.CivilStatus) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1021718486, 1658783205, 1935151812) & TextoSQL(item.Description) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(1555114091, 1658783225, 1935151870) & TextoSQL(item.Gender) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(2039087350, 1658783147, 1935151824) & TextoSQL(item.GenderDescription) &
                    EmbeddedTextDecoder11.LoadCachedResourceText11(332385655, 1658783153, 1935151844)
                ' The employee ID comes after the second field list rather than before it, closing
                ' that block.
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(310645118, 1658782795, 1935151864) & TextoSQL(item.ID) & EmbeddedTextDecoder11.LoadCachedResourceText11(1028961306, 1658782803, 1935151850)
                ' Status is compared with a single fixed text. Any other value, including an empty
                ' one, takes the short branch, so only employees with exactly that status get the
                ' personal-data block.
                If item.Status <> EmbeddedTextDecoder11.LoadCachedResourceText11(1864454848, 1658782813, 1935151840) Then
                    ' The short branch appends three value-free fragments and no employee data.
                    Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(662757400, 1658782767, 1935151792)
                    Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(2006605423, 1658782929, 1935151816)
                    Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(704537047, 1658782535, 1935151756)
                Else
                    ' The matching-status branch starts with a fixed fragment, then a subset of
                    ' fields: names, address, period, department, job, salary, RFC, birth date,
                    ' CURP, NSS, gender, phones, SBCMax25UMA and e-mail.
                    Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(695543046, 1658782481, 1935151792)
                    Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(209030050, 1658782525, 1935151814) & TextoSQL(item.Name) &
                        EmbeddedTextDecoder11.LoadCachedResourceText11(277933310, 1658782691, 1935151820) & TextoSQL(item.FirstLastName) &
                        EmbeddedTextDecoder11.LoadCachedResourceText11(1656721886, 1658782609, 1935151820) & TextoSQL(item.SecondLastName) &
                        EmbeddedTextDecoder11.LoadCachedResourceText11(1821156796, 1658782623, 1935151844)
                    ' FullName and the address parts are mixed in with periodTypeName in this
                    ' order. Each value still goes through TextoSQL.
                    Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(1583006451, 1658782273, 1935151816) & TextoSQL(item.FullName) &
                        EmbeddedTextDecoder11.LoadCachedResourceText11(2128119531, 1658782307, 1935151808) & TextoSQL(item.Street) &
                        EmbeddedTextDecoder11.LoadCachedResourceText11(1892849786, 1658782219, 1935151818) & TextoSQL(item.ZipCode) &
                        EmbeddedTextDecoder11.LoadCachedResourceText11(630022598, 1658782261, 1935151808) & TextoSQL(item.FederalEntity) &
                        EmbeddedTextDecoder11.LoadCachedResourceText11(536182544, 1658782419, 1935151812) & TextoSQL(item.periodTypeName) &
                        EmbeddedTextDecoder11.LoadCachedResourceText11(879468837, 1658782431, 1935151846)
                    ' Department, job, daily salary and RFC, followed by a closing fragment for
                    ' this group.
                    Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(1303112055, 1658782337, 1935151816) & TextoSQL(item.DepartmentName) &
                        EmbeddedTextDecoder11.LoadCachedResourceText11(444194133, 1658782373, 1935151870) & TextoSQL(item.JobPositionName) &
                        EmbeddedTextDecoder11.LoadCachedResourceText11(236206664, 1658782037, 1935151826) & TextoSQL(item.DailySalary) &
                        EmbeddedTextDecoder11.LoadCachedResourceText11(526651920, 1658782061, 1935151866) & TextoSQL(item.RFC) &
                        EmbeddedTextDecoder11.LoadCachedResourceText11(150062730, 1658782069, 1935151850)
                    ' BirthDate is written alone between two fixed fragments.
                    Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(727647138, 1658781989, 1935151826) & TextoSQL(item.BirthDate) & EmbeddedTextDecoder11.LoadCachedResourceText11(676603130, 1658781985, 1935151846)
                    ' CURP is cut to its first 8 characters. An 18-character value keeps
                    ' characters 0 to 7, and a 6-character value is kept whole. A Nothing CURP
                    ' throws a NullReferenceException on Length here.
                    Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(1334901599, 1658782015, 1935151860) & If(item.CURP.Length > 8, item.CURP.Substring(0, 8), item.CURP) & EmbeddedTextDecoder11.LoadCachedResourceText11(349666531, 1658782011, 1935151846)
                    ' NSS is cut to at most 14 characters. An 11-character NSS is kept as is,
                    ' while a 16-character one loses its last 2. Like CURP, NSS must not be
                    ' Nothing in this branch.
                    Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(1359620822, 1658782165, 1935151856) & If(item.NSS.Length > 14, item.NSS.Substring(0, 14), item.NSS) & EmbeddedTextDecoder11.LoadCachedResourceText11(1933449854, 1658782161, 1935151846)
                    ' Gender description and phone, each after its own fragment.
                    Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(181855178, 1658782189, 1935151862) & TextoSQL(item.GenderDescription) &
                        EmbeddedTextDecoder11.LoadCachedResourceText11(1915197091, 1658782095, 1935151808) & TextoSQL(item.Phone) &
                        EmbeddedTextDecoder11.LoadCachedResourceText11(465257242, 1658782101, 1935151844)
                    ' Cell phone, SBCMax25UMA and e-mail end the field subset.
                    Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(706561000, 1658782133, 1935151810) & TextoSQL(item.CellPhone) &
                        EmbeddedTextDecoder11.LoadCachedResourceText11(1963629696, 1658781787, 1935151820) & TextoSQL(item.SBCMax25UMA) &
                        EmbeddedTextDecoder11.LoadCachedResourceText11(1214916228, 1658781821, 1935151864) & TextoSQL(item.Email) &
                        EmbeddedTextDecoder11.LoadCachedResourceText11(1998311892, 1658781723, 1935151812)
                    ' The value-free fragment that finishes the matching-status branch.
                    Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(1953685223, 1658781867, 1935151730)
                End If
                ' Closing fragment appended after either branch, so every employee's text ends the
                ' same way whatever its status.
                Actualizar_Inicio_Empleados &= EmbeddedTextDecoder11.LoadCachedResourceText11(837917267, 1658781887, 1935151854)
            Next

            ' The whole update batch runs once and its returned string is kept as the function's
            ' result.
            Afecta_Empleados = Ejecutar_AfectacionDevuelveString(Actualizar_Inicio_Empleados, ini_Ad.NombreDelSistemaChecador, ini_Ad.BaseDatosInstanciaTalviVan, EmbeddedTextDecoder11.LoadCachedResourceText11(1636824852, 1658781883, 1935151846))
            ' Runs after the batch, so the helper's read sees the database as the batch left it.
            ' Its own execution result is not merged into the return value. An exception thrown
            ' inside it faults the returned Task even though the batch already ran.
            Call Afectar_EmpleadosNoExistentes(listaEmpleados, idEmpresaRegistrada)
        End If
        ' The empty string when no list was obtained; otherwise the main batch's string, whatever
        ' the reconciliation did.
        Return Afecta_Empleados

    End Function

End Module
End Namespace
