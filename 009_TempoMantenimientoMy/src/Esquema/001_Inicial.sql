-- Script 001: the program's database in its first form.
-- Tables and columns are the ones the programs' own SQL names (008 TalviVan, 007 TempoMonitoreo);
-- the tables behind SQL that the code keeps hidden are not here. One statement per batch; "GO"
-- on a line of its own ends a batch. modAdmon_dbTalviVan runs each script once, in number order,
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

-- Companies.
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
    LogotipoImagen VARBINARY(MAX) NULL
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

-- Employees.
CREATE TABLE tbEmpleados_Registrados (
    idEmpleadoRegistrado INT IDENTITY(1,1) NOT NULL PRIMARY KEY,
    IdEmpresa INT NULL,
    CodigoEmpleadoRegistrado VARCHAR(30) NULL,
    pin VARCHAR(20) NULL,
    CorreoMovil VARCHAR(150) NULL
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
    ultimoperiodopago INT NULL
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
    ClaveAuditoria VARCHAR(50) NULL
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
