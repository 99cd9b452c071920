-- Script 001: the program's database in its first form.
-- Tables and columns are the ones the programs' own SQL names (008 TalviVan, 007 TempoMonitoreo);
-- the tables behind SQL that the code keeps hidden, tables of other databases (payroll, sistemas),
-- views and stored procedures are not here. Plainest form: common types, every column NULL but
-- the keys. One statement per batch; "GO" on a line of its own ends a batch. modAdmon_dbTalviVan runs each script once, in number order,
-- and records it in VersionBaseDeDatos.

CREATE TABLE VersionBaseDeDatos (
    Script INT NOT NULL PRIMARY KEY,
    Descripcion VARCHAR(200) NULL,
    VersionPrograma VARCHAR(30) NULL,
    Sistema VARCHAR(50) NULL,
    Fecha DATETIME NOT NULL
)
GO

-- Sign-in: FrmInicioSesion reads usuarios joined to UsuarioSistema.
CREATE TABLE Usuarios (
    idusuario VARCHAR(50) NOT NULL PRIMARY KEY,
    pass VARCHAR(100) NULL,
    status VARCHAR(20) NULL,
    NUMEMP VARCHAR(20) NULL,
    PensionadosAlmuerzo BIT NULL
)
GO

CREATE TABLE UsuarioSistema (
    idusuario VARCHAR(50) NOT NULL,
    NombreSistema VARCHAR(50) NOT NULL,
    SiglasBase VARCHAR(50) NOT NULL,
    PRIMARY KEY (idusuario, NombreSistema, SiglasBase)
)
GO

CREATE TABLE Perfil_Usuarios_Funciones (
    IdUsuario VARCHAR(50) NOT NULL,
    idFuncion INT NOT NULL,
    PRIMARY KEY (IdUsuario, idFuncion)
)
GO

-- Payroll web API settings (Funciones_Norrivo.CargarDesdeBD reads the first row).
CREATE TABLE ConfiguracionesSistema_TempoAPI (
    IdConfiguracion INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Client_ID VARCHAR(500) NULL,
    Key_Secret VARCHAR(500) NULL,
    Scopes VARCHAR(500) NULL,
    Authority VARCHAR(500) NULL,
    Callback VARCHAR(500) NULL,
    Signin_Policy VARCHAR(500) NULL,
    Primary_key VARCHAR(500) NULL,
    Secondary_key VARCHAR(500) NULL,
    Base_address VARCHAR(500) NULL,
    Usuario_Norrivo VARCHAR(500) NULL,
    Clave_Norrivo VARCHAR(500) NULL
)
GO

INSERT INTO ConfiguracionesSistema_TempoAPI (Client_ID, Key_Secret, Scopes, Authority, Callback, Signin_Policy, Primary_key, Secondary_key, Base_address, Usuario_Norrivo, Clave_Norrivo)
VALUES ('', '', '', '', '', '', '', '', '', '', '')
GO

-- Companies, with the payroll database and flags the company picker (FrmEmpresas) reads.
CREATE TABLE Empresas (
    IdEmpresa INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdEmpresaContpaq INT NULL,
    Nombre VARCHAR(150) NULL,
    Calle VARCHAR(150) NULL,
    Colonia VARCHAR(100) NULL,
    Ciudad VARCHAR(100) NULL,
    Estado VARCHAR(100) NULL,
    Pais VARCHAR(100) NULL,
    CodigoPostal VARCHAR(10) NULL,
    RFC VARCHAR(20) NULL,
    TotalDeEmpleados INT NULL,
    Telefono1 VARCHAR(30) NULL,
    Telefono2 VARCHAR(30) NULL,
    URL VARCHAR(200) NULL,
    Notas VARCHAR(500) NULL,
    Agente VARCHAR(100) NULL,
    ModificadoUsuario VARCHAR(50) NULL,
    FechaUltimaModificacion VARCHAR(20) NULL,
    HoraUltimaModificacion VARCHAR(20) NULL,
    ModificadoUsuarioSoloFecha VARCHAR(20) NULL,
    ModificadoUsuarioFechaHora VARCHAR(30) NULL,
    IDEmpresaExterno VARCHAR(50) NULL,
    StimulsoftSDF VARBINARY(MAX) NULL,
    LogotipoImagen VARBINARY(MAX) NULL,
    BaseDeDatos VARCHAR(128) NULL,
    PerteneceAContpaq BIT NULL,
    PerteneceNorrivo BIT NULL
)
GO

CREATE TABLE Sistema_Empresas (
    IdCliente INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdEmpresaOriginal INT NULL,
    Logo VARBINARY(MAX) NULL
)
GO

CREATE TABLE EmpresasRegistradasXInstancia (
    IdEmpresaRegistrada INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdEmpresa INT NULL,
    NombreDeLaEmpresa VARCHAR(150) NULL,
    EmpleadoNoRegistrado INT NULL,
    Limite INT NULL
)
GO

-- Employees: the employee id, company, code and long name the screens join on, and the fields
-- of the employee filter (FrmFiltraEmpleados).
CREATE TABLE tbEmpleados_Registrados (
    idEmpleadoRegistrado INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdEmpresa INT NULL,
    CodigoEmpleadoRegistrado VARCHAR(30) NULL,
    pin VARCHAR(20) NULL,
    CorreoMovil VARCHAR(150) NULL,
    TEXTFIR_HAMSTERII VARCHAR(MAX) NULL
)
GO

CREATE TABLE Empleados (
    ID INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Nombre VARCHAR(100) NULL,
    AP VARCHAR(60) NULL,
    AM VARCHAR(60) NULL,
    NombreGrupoEmpleado VARCHAR(100) NULL,
    Activo CHAR(1) NULL,
    esinactivo BIT NULL,
    ultimoperiodopago INT NULL,
    IdEmpleado INT NULL,
    IdEmpresa INT NULL,
    Codigo VARCHAR(30) NULL,
    NombreLargo VARCHAR(150) NULL,
    TipoPeriodo VARCHAR(50) NULL,
    Area VARCHAR(100) NULL,
    CentroCosto VARCHAR(100) NULL,
    Departamento VARCHAR(100) NULL,
    Puesto VARCHAR(100) NULL,
    TipoEmpleado VARCHAR(50) NULL,
    TipoHorario VARCHAR(50) NULL,
    Horario VARCHAR(100) NULL,
    Estado VARCHAR(30) NULL
)
GO

-- Terminals and the users assigned to them (007 FrmTempoMonitoreo).
CREATE TABLE Terminales (
    ID INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    TerminalDesc VARCHAR(100) NULL,
    Checador INT NULL,
    Velocidad INT NULL,
    SerialPort VARCHAR(20) NULL,
    Tipo VARCHAR(30) NULL
)
GO

CREATE TABLE AsigChecador (
    IdAsigChecador INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Nombre VARCHAR(100) NULL,
    Checador INT NULL,
    UsuarioTempo BIT NULL,
    UsuarioOnline BIT NULL,
    Activo BIT NULL
)
GO

CREATE TABLE Terminales_ZK (
    Id_Lector INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Nombre VARCHAR(100) NULL
)
GO

-- Schedules.
CREATE TABLE HorariosMaestros (
    IdHorarioMaestro INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Status INT NULL,
    IdEmpresaRegistrada INT NULL,
    Horario VARCHAR(100) NULL,
    TipoDeHorarioMaestro INT NULL,
    NumeroRotaciones INT NULL,
    EntradaOpcional INT NULL,
    EntradaAntes INT NULL,
    EntradaDespues INT NULL,
    SalidaOpcional INT NULL,
    SalidaAntes INT NULL,
    SalidaDespues INT NULL,
    RetardoIntermedio INT NULL,
    NumMaxRetardos INT NULL,
    IntervalosRetardos INT NULL,
    ToleranciaEntrada INT NULL,
    ToleranciaSalida INT NULL,
    Status_Dotacion INT NULL,
    FechaHoraCreacion DATETIME NULL,
    IdEnrolado VARCHAR(50) NULL,
    UltimoUsuario VARCHAR(50) NULL,
    TipoHorarioDinamico VARCHAR(50) NULL,
    ResetearFaltasAbril INT NULL
)
GO

CREATE TABLE Horarios (
    IdHorario INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdHorarioMaestro INT NULL,
    IdEmpresa INT NULL,
    Horario VARCHAR(100) NULL,
    Status INT NULL,
    Indicador INT NULL,
    StatusHorario INT NULL,
    IdUsuarioEncargado VARCHAR(50) NULL,
    FechaDeRegistro DATETIME NULL,
    FechaDeModificacion DATETIME NULL,
    ModificadoPor VARCHAR(50) NULL,
    HorasLaborales VARCHAR(MAX) NULL,
    CodigoGrupo VARCHAR(30) NULL,
    HoraIniciaTurno VARCHAR(8) NULL,
    HoraTerminaTurno VARCHAR(8) NULL,
    HoraEntradaComer VARCHAR(8) NULL,
    HoraSalidaComer VARCHAR(8) NULL
)
GO

CREATE TABLE DiasInhabiles (
    Indice INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    idEmpresa INT NULL,
    CodigoDelDiaInhabil VARCHAR(30) NULL,
    NombreIntervalo VARCHAR(50) NULL,
    DiaInhabil VARCHAR(20) NULL,
    FechaAJG VARCHAR(20) NULL,
    Descripcion VARCHAR(200) NULL,
    ClaveAuditoria VARCHAR(50) NULL,
    UUID VARCHAR(50) NULL
)
GO

-- Attendance: punches and attendance records.
CREATE TABLE RegistrosTalviVan (
    IdRegistro INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdEmpresaRegistrada INT NULL,
    PIN VARCHAR(20) NULL,
    CodigoEmpleado VARCHAR(30) NULL,
    Fecha DATETIME NULL,
    Hora VARCHAR(8) NULL,
    FechaHora DATETIME NULL,
    Longitud DECIMAL(18,10) NULL,
    Latitud DECIMAL(18,10) NULL,
    SincronizarImagenUp BIT NULL,
    IdUbicacion INT NULL
)
GO

CREATE TABLE Checadas (
    IdChecada INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdEmpleado INT NULL,
    HoraRegistro DATETIME NULL
)
GO

CREATE TABLE Asistencias (
    IdAsistencia INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdEmpleado INT NULL,
    HoraFecha DATETIME NULL,
    Modo VARCHAR(20) NULL,
    IdHorarioMaestro INT NULL,
    IdCalendario INT NULL,
    Dia VARCHAR(20) NULL,
    ClaveHorario VARCHAR(30) NULL
)
GO

-- Incidents.
CREATE TABLE TiposIncidencias (
    liTemId INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    liTemIdEmpresa INT NULL,
    litemMnemonico VARCHAR(20) NULL,
    litemAlias VARCHAR(50) NULL,
    litemNombre VARCHAR(100) NULL,
    litemTipo VARCHAR(30) NULL,
    litemFechaUltimaActualizacion DATETIME NULL
)
GO

CREATE TABLE tbInformacion_Incidencias (
    IdInformacionIncidencia INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    idEmpresa INT NULL,
    FechaHoraRegistro DATETIME NULL,
    idEmpleado_Rotacion INT NULL,
    idEmpleadoRegistrado INT NULL,
    Incidencia VARCHAR(100) NULL,
    Fecha DATETIME NULL,
    idLeftDimesion1 INT NULL,
    idLeftDimesion2 INT NULL,
    idLeftDimesion3 INT NULL,
    Comentarios VARCHAR(500) NULL,
    Cantidad DECIMAL(18,4) NULL,
    itembmgo INT NULL,
    idTurnoParaPermisos INT NULL,
    idEstatus_IncidenciasAsignadas INT NULL,
    idLoteAsisgnacion INT NULL,
    moduloSistema INT NULL,
    Valor_Entero INT NULL,
    FechaFin DATETIME NULL
)
GO

-- Incidences generated or captured by hand (modFunciones.InsertarIncidenciaGenerada).
CREATE TABLE IncidenciasGeneradas (
    IdIncidenciaGenerada INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdEmpleado INT NULL,
    IdReferencia INT NULL,
    Fecha DATETIME NULL,
    Cantidad DECIMAL(18,4) NULL,
    Incidencia VARCHAR(100) NULL,
    Descripcion VARCHAR(200) NULL,
    Tipo VARCHAR(50) NULL,
    Observaciones VARCHAR(MAX) NULL,
    RegistroFijo INT NULL,
    FechaRegistro DATETIME NULL
)
GO

-- Worker notifications (FrmNotificacionesMaestro, FrmNotificacionesDetalle).
CREATE TABLE NotificacionesMaestro (
    IdNotificacionesMaestro INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Nombre VARCHAR(500) NULL,
    Activo INT NULL
)
GO

CREATE TABLE NotificacionesDetalle (
    IdNotificacionesDetalle INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdNotificacionesMaestro INT NOT NULL,
    IdEmpleado INT NOT NULL
)
GO

-- Administered ZK clocks and the fingerprints read from them (FrmZKExtraccionHuellasDigitales,
-- FrmZKSincronizaEmpleadosTerminales, modZK_Funciones; the grid columns of FrmZKAdmonTerminales).
CREATE TABLE ZK_TerminalesAdmon (
    Id INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Terminal VARCHAR(100) NULL,
    TipoChecador VARCHAR(50) NULL,
    Terminal_Desc VARCHAR(200) NULL,
    Uso_Terminal VARCHAR(50) NULL,
    Modelo VARCHAR(50) NULL,
    NumeroSerie VARCHAR(50) NULL,
    TipoEquipo VARCHAR(50) NULL,
    Tipo_Conexion VARCHAR(20) NULL,
    Llave_COMM VARCHAR(20) NULL,
    IP_Local VARCHAR(50) NULL,
    IP_Publica VARCHAR(50) NULL,
    Puerto VARCHAR(10) NULL,
    Numero_Dispositivo INT NULL,
    Codigo_de_Habilitacion VARCHAR(100) NULL,
    Algoritmo_Dactilar VARCHAR(10) NULL,
    Algoritmo_Facial VARCHAR(10) NULL,
    Software VARCHAR(20) NULL,
    Observaciones VARCHAR(500) NULL
)
GO

CREATE TABLE BioData (
    IdBioData INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    pin_contempo VARCHAR(20) NOT NULL,
    terminal_contempo VARCHAR(100) NOT NULL,
    biofinger0 VARCHAR(MAX) NULL,
    biofinger1 VARCHAR(MAX) NULL,
    biofinger2 VARCHAR(MAX) NULL,
    biofinger3 VARCHAR(MAX) NULL,
    biofinger4 VARCHAR(MAX) NULL,
    biofinger5 VARCHAR(MAX) NULL,
    biofinger6 VARCHAR(MAX) NULL,
    biofinger7 VARCHAR(MAX) NULL,
    biofinger8 VARCHAR(MAX) NULL,
    biofinger9 VARCHAR(MAX) NULL
)
GO

-- Saved event projection (modProyeccionEventos.CrearEstructura_tbProyeccionDeEventos,
-- FrmProyeccionDeEventos).
CREATE TABLE tbProyeccionDeEventos (
    IdProyeccion INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    idEmpresaRegistrada INT NULL,
    idEmpleadoRegistrado INT NULL,
    idHorarioMaestro INT NULL,
    idHorarioDetalle INT NULL,
    NumeroDeDiaSemana INT NULL,
    NombreDeDia VARCHAR(20) NULL,
    FechaHoraInicia DATETIME NULL,
    FechaHoraInicia_str VARCHAR(30) NULL,
    NumeroDeDiaSemanaTermina INT NULL,
    NombreDeDiaTermina VARCHAR(20) NULL,
    FechaHoraTermina DATETIME NULL,
    FechaHoraTermina_str VARCHAR(30) NULL,
    Id_Evento INT NULL,
    Evento VARCHAR(50) NULL,
    ConcurrenciaDeEventos VARCHAR(200) NULL,
    FechaHoraInsercion DATETIME NULL,
    FechaHoraUltimaModificacion DATETIME NULL,
    idUsuarioInserto VARCHAR(50) NULL,
    idUsuarioModifico VARCHAR(50) NULL,
    PerfilRotativo_idHorarioMaestro INT NULL
)
GO

-- Canteen: schedules (FrmComedor, FrmAjustesHorarioComedor), their records, the employees'
-- canteen schedules (frmIntegracionComedor, FrmConsultaIntegracionComedor) and the lunch policy
-- log (FrmAjustesComedor).
CREATE TABLE HORARIO_COMEDOR (
    Id_Horario_Comedor INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    ID_EMPRESA INT NULL,
    Usuario VARCHAR(50) NULL,
    Descripcion VARCHAR(100) NULL,
    HoraInicial DATETIME NULL,
    HoraFinal DATETIME NULL,
    AplicaComedor VARCHAR(30) NULL,
    Costo DECIMAL(18,2) NULL,
    Incidencia_Por_Registro INT NULL
)
GO

CREATE TABLE COMEDOR_INCIDENCIAS (
    IdComedorIncidencia INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdRegistro INT NULL
)
GO

CREATE TABLE ModuloDeHorariosMaestros (
    idHorarioMaestro INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IDEMPRESA INT NULL,
    Descripcion VARCHAR(100) NULL,
    HoraInicial DATETIME NULL,
    HoraFinal DATETIME NULL
)
GO

CREATE TABLE tempoRegistrosComedor (
    idRegistroComedor INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdEmpresaRegistrada INT NULL,
    CodigoEmpleado VARCHAR(30) NULL,
    idHorarioMaestro INT NULL,
    idUsuario VARCHAR(50) NULL,
    Fecha DATETIME NULL
)
GO

CREATE TABLE tempoRegistrosComedorPermisos (
    idRegistroComedorPermiso INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    idRegistroComedor INT NULL,
    CCG INT NULL,
    CCC INT NULL,
    CCP INT NULL
)
GO

CREATE TABLE Ajustes_AlmuerzoComedor (
    IdAjuste INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    NUMEMP VARCHAR(20) NULL,
    VAR INT NULL,
    VAL INT NULL
)
GO

-- The canteen schedules the incident change lists (FrmCambioIncidenciasComedor).
CREATE TABLE EhorariosComedor (
    IdMAC INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdEmpresaRegistrada INT NULL,
    IdUsuario VARCHAR(50) NULL,
    Nombre VARCHAR(100) NULL,
    Borrado INT NULL
)
GO

-- Users: menu privileges (modPrivilegios, FrmUsuarios), the function catalogue
-- (FrmZKSincronizaEmpleadosTerminales), the incidence screen's user settings
-- (FrmInterfazIncidencias) and the permit managers (FrmPermisos).
CREATE TABLE PrivilegiosUsuarios (
    IdUsuario VARCHAR(50) NOT NULL,
    Forma VARCHAR(100) NOT NULL,
    Menu VARCHAR(100) NOT NULL,
    PRIMARY KEY (IdUsuario, Forma, Menu)
)
GO

CREATE TABLE Funciones (
    idFuncion INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Etiqueta VARCHAR(100) NULL
)
GO

CREATE TABLE ConfiguracionUsuario (
    IdConfiguracionUsuario INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdUsuario VARCHAR(50) NULL,
    IdEmpleado INT NULL,
    NumeroEmpleado VARCHAR(20) NULL,
    Status INT NULL,
    Valor VARCHAR(100) NULL
)
GO

CREATE TABLE UsuariosAgregarIncidencia (
    IdUsuarioAgregarIncidencia INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdUsuario VARCHAR(50) NULL,
    Status INT NULL,
    NumeroEmpleado VARCHAR(20) NULL
)
GO

CREATE TABLE Colaboradores (
    CodigoEmpleado VARCHAR(30) NOT NULL PRIMARY KEY,
    CodigoEmpresa INT NULL,
    Nombre VARCHAR(100) NULL,
    ApPaterno VARCHAR(60) NULL,
    Status VARCHAR(20) NULL,
    NombreCompleto VARCHAR(150) NULL
)
GO

CREATE TABLE PermisosGerentes (
    IdPermisoGerente INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdUsuario VARCHAR(50) NULL,
    CodigoEmpleado VARCHAR(30) NULL,
    nivel VARCHAR(5) NULL
)
GO

CREATE TABLE Permisos_Autorizacion (
    IdPermisoAutorizacion INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    nivel VARCHAR(5) NULL
)
GO

-- General settings (FrmConfiguraSistema saves them with UPDATE, FrmPrincipal reads them), with
-- the one row the UPDATE changes.
CREATE TABLE CatSistema (
    IdCatSistema INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    MinsAnterioresHoraTurnoEntrada INT NULL,
    MinsAnterioresHoraTurnoSalida INT NULL,
    MinsPosterioresHoraTurnoSalida INT NULL,
    MinsAnterioresHoraComidaEntrada INT NULL,
    MinsPosterioresHoraComidaEntrada INT NULL,
    MinsPosterioresHoraComidaSalida INT NULL,
    AplicarComidaAbierta INT NULL,
    AplicarCriterios CHAR(1) NULL,
    HrExSenDE DECIMAL(10,2) NULL,
    HrExSenHASTA DECIMAL(10,2) NULL,
    HrExDobDE DECIMAL(10,2) NULL,
    HrExDobHASTA DECIMAL(10,2) NULL,
    HrExTriDE DECIMAL(10,2) NULL,
    HrExTriHASTA DECIMAL(10,2) NULL,
    CalcularHE2Desde VARCHAR(4) NULL,
    MaximoHorasExtrasEnUnDia DECIMAL(10,2) NULL,
    MaximoHorasExtrasEnUnPeriodo DECIMAL(10,2) NULL,
    IncidenciaHorasExtrasExcedentes VARCHAR(50) NULL,
    MinsHE_Multiplos INT NULL,
    HrExAntesHET CHAR(1) NULL,
    HrExDespuesHST CHAR(1) NULL,
    HrExComidaNoReg CHAR(1) NULL,
    HrExDiasDeDescanso CHAR(1) NULL,
    HrExDiasInhabiles CHAR(1) NULL,
    MaxRetardosEnPeriodoParaNoAplicarFalta INT NULL,
    MinsMaxToleraEntradaTurno_Retardo INT NULL,
    MinsMaxToleraEntradaTurno_Falta INT NULL,
    MinsMaxToleraRegresaComida_Retardo INT NULL,
    RetardoSAT INT NULL,
    FaltaSiNoHaySalida CHAR(1) NULL,
    FaltaSiNoChecaUnaVezAlDia CHAR(1) NULL,
    MinutosDeRetardoDesdeTurno INT NULL,
    MinutosDeRetardoDesdeComida INT NULL,
    AplicarTurnoDoble CHAR(1) NULL,
    MinutosTurnoDoble INT NULL,
    TDenDDDT CHAR(1) NULL,
    TDenDINH CHAR(1) NULL
)
GO

INSERT INTO CatSistema (MaxRetardosEnPeriodoParaNoAplicarFalta) VALUES (0)
GO

-- Schedule details (FrmHorariosRotativos, FrmHorariosPorHoras).
CREATE TABLE HorariosDetalle (
    IdHorarioDetalle INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdHorarioMaestro INT NULL,
    NoDia INT NULL,
    TipoDia VARCHAR(20) NULL,
    DiaDescanso INT NULL,
    HoraEntrada VARCHAR(8) NULL,
    HoraSalida VARCHAR(8) NULL,
    DescansoEntrada VARCHAR(8) NULL,
    DescansoSalida VARCHAR(8) NULL,
    ToleranciaEntrada INT NULL,
    ToleranciaSalida INT NULL
)
GO

CREATE TABLE HorariosPorHoras (
    IdHorarioPorHoras INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdHorarioMaestro INT NULL,
    DiaEntrada INT NULL,
    HorarioEntrada VARCHAR(8) NULL,
    DiaSalida INT NULL,
    HorarioSalida VARCHAR(8) NULL,
    HorasLaboralesDelDia VARCHAR(8) NULL,
    AplicaTurno VARCHAR(10) NULL,
    Referencia VARCHAR(50) NULL
)
GO

-- Mobile attendance days (FrmMovilExtraccionAsistencias) and stamped payroll receipts (FrmTimbrado).
CREATE TABLE Tempo_Asistencias (
    IdAsistencia INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdEmpleado INT NULL,
    Fecha DATETIME NULL,
    IdRotacion INT NULL,
    IdOrden INT NULL
)
GO

CREATE TABLE RecibosTimbrados (
    IdReciboTimbrado INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdEmpresaRegistrada INT NULL,
    NumeroEmpleado VARCHAR(20) NULL,
    UUID VARCHAR(50) NULL,
    XmlTimbrado VARCHAR(MAX) NULL,
    FechaTimbrado DATETIME NULL,
    Prueba BIT NULL
)
GO

-- The company's catalogues: cost centres (FrmCentroCostos) and areas (FrmAreas; the canteen
-- integration joins Empleados to Areas on CodigoArea and filters on NombreArea).
CREATE TABLE CATALOGO_CENTRO_COSTOS (
    IdCentroCostos INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdEmpresa INT NULL,
    NumeroCentroCostos INT NULL,
    Nombre VARCHAR(100) NULL
)
GO

CREATE TABLE Areas (
    IdArea INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdEmpresaRegistrada INT NULL,
    CodigoArea INT NULL,
    NombreArea VARCHAR(100) NULL
)
GO

-- Local payroll catalogues: departments (FrmDepartamentos), positions (FrmPuestos), period
-- types (FrmTiposPeriodos).
CREATE TABLE cat_Departamento (
    IdDepartamento INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    cve_cia INT NULL,
    id_Departamento_N INT NULL,
    cl_Departamento_V VARCHAR(100) NULL,
    id_Active_B BIT NULL,
    Fch_creacion_D DATETIME NULL,
    Fch_actualizacion_D DATETIME NULL
)
GO

CREATE TABLE temppuestos (
    IdPuesto INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    Clave INT NULL,
    pClave VARCHAR(20) NULL,
    pNumero INT NULL,
    pPuesto VARCHAR(100) NULL
)
GO

CREATE TABLE MELNENIX_TIPOS_DE_PERIODO (
    IdTipoDePeriodo INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IDEMPRESAREGISTRADA INT NULL,
    TIPO_PERIODO VARCHAR(50) NULL,
    NUMERO_DIAS_PERIODO INT NULL
)
GO
