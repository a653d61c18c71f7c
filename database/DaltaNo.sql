-- DaltaNo: esquema de la base de datos (dialecto SQLite con nombres de tipo de SQL Server).
-- Claves de identidad: INTEGER PRIMARY KEY; Guid: blob de 16 bytes (orden de Guid.ToByteArray);
-- fechas: texto 'yyyy-MM-dd HH:mm:ss'. Uso: sqlite3 DaltaNo.db < DaltaNo.sql
PRAGMA foreign_keys = ON;
BEGIN TRANSACTION;

-- Tablas del modelo TeldeTo

CREATE TABLE tblCliente (
    ClienteID INTEGER PRIMARY KEY,
    CIF nvarchar(20) NOT NULL COLLATE NOCASE,
    Nombre nvarchar(100) NOT NULL COLLATE NOCASE,
    Direccion nvarchar(200) COLLATE NOCASE,
    Poblacion nvarchar(100) COLLATE NOCASE,
    CodigoPostal nvarchar(10) COLLATE NOCASE,
    PersonaContacto nvarchar(100) COLLATE NOCASE,
    Telefono nvarchar(20) COLLATE NOCASE,
    Fax nvarchar(20) COLLATE NOCASE,
    Email nvarchar(100) COLLATE NOCASE,
    IsBaja bit NOT NULL DEFAULT 0
);

CREATE TABLE tblEstado (
    EstadoID INTEGER PRIMARY KEY,
    Nombre nvarchar(100) NOT NULL COLLATE NOCASE,
    Tipo nvarchar(20) NOT NULL COLLATE NOCASE
);

CREATE TABLE tblPrioridad (
    PrioridadID INTEGER PRIMARY KEY,
    Nombre nvarchar(100) NOT NULL COLLATE NOCASE,
    DiasPrevision decimal(18,0) NOT NULL
);

CREATE TABLE tblArchivoCategoria (
    CategoriaID INTEGER PRIMARY KEY,
    Nombre nvarchar(100) NOT NULL COLLATE NOCASE,
    Icono nvarchar(200) COLLATE NOCASE,
    OrdenPresentacion decimal(18,0) NOT NULL
);

CREATE TABLE tblArchivoSubCategoria (
    SubCategoriaID INTEGER PRIMARY KEY,
    CategoriaID decimal(18,0) NOT NULL REFERENCES tblArchivoCategoria (CategoriaID),
    Nombre nvarchar(100) NOT NULL COLLATE NOCASE,
    Icono nvarchar(200) COLLATE NOCASE,
    OrdenPresentacion decimal(18,0) NOT NULL
);

CREATE TABLE tblRecurso (
    RecursoID uniqueidentifier NOT NULL PRIMARY KEY,
    DNI nvarchar(20) NOT NULL COLLATE NOCASE,
    Nombre nvarchar(100) NOT NULL COLLATE NOCASE,
    PrimerApellido nvarchar(100) NOT NULL COLLATE NOCASE,
    SegundoApellido nvarchar(100) COLLATE NOCASE,
    Direccion nvarchar(200) COLLATE NOCASE,
    Poblacion nvarchar(100) COLLATE NOCASE,
    CodigoPostal nvarchar(10) COLLATE NOCASE,
    Telefono nvarchar(20) COLLATE NOCASE,
    Email nvarchar(100) NOT NULL COLLATE NOCASE,
    CosteHora decimal(18,2) NOT NULL,
    ColorID nvarchar(20) NOT NULL COLLATE NOCASE,
    IsBaja bit NOT NULL DEFAULT 0
);

CREATE TABLE tblProyecto (
    ProyectoID INTEGER PRIMARY KEY,
    Nombre nvarchar(100) NOT NULL COLLATE NOCASE,
    Descripcion nvarchar COLLATE NOCASE,
    EstadoID decimal(18,0) NOT NULL REFERENCES tblEstado (EstadoID),
    ClienteID decimal(18,0) NOT NULL REFERENCES tblCliente (ClienteID),
    FechaInicio datetime NOT NULL,
    FechaFin datetime NOT NULL,
    ImporteTotal decimal(18,2) NOT NULL,
    FechaCerrado datetime,
    FechaAlta datetime NOT NULL,
    IsBaja bit NOT NULL DEFAULT 0
);

-- Recursos que forman parte de cada proyecto (relación varios a varios tblProyectoRecurso)
CREATE TABLE tblProyectoRecurso (
    ProyectoID decimal(18,0) NOT NULL REFERENCES tblProyecto (ProyectoID) ON DELETE CASCADE,
    RecursoID uniqueidentifier NOT NULL REFERENCES tblRecurso (RecursoID) ON DELETE CASCADE,
    PRIMARY KEY (ProyectoID, RecursoID)
);

CREATE TABLE tblFase (
    FaseID INTEGER PRIMARY KEY,
    ProyectoID decimal(18,0) NOT NULL REFERENCES tblProyecto (ProyectoID),
    Nombre nvarchar(100) NOT NULL COLLATE NOCASE,
    Horas decimal(18,2) NOT NULL,
    OrdenPresentacion decimal(18,0) NOT NULL
);

CREATE TABLE tblGasto (
    GastoID INTEGER PRIMARY KEY,
    ProyectoID decimal(18,0) NOT NULL REFERENCES tblProyecto (ProyectoID),
    Nombre nvarchar(100) NOT NULL COLLATE NOCASE,
    OrdenPresentacion decimal(18,0) NOT NULL
);

CREATE TABLE tblGastoRecurso (
    GastoID decimal(18,0) NOT NULL REFERENCES tblGasto (GastoID),
    RecursoID uniqueidentifier NOT NULL REFERENCES tblRecurso (RecursoID),
    Fecha datetime NOT NULL,
    Importe decimal(18,2) NOT NULL,
    Observaciones nvarchar COLLATE NOCASE,
    IsPersonal bit NOT NULL DEFAULT 0,
    PRIMARY KEY (GastoID, RecursoID, Fecha)
);

CREATE TABLE tblTarea (
    TareaID INTEGER PRIMARY KEY,
    FaseID decimal(18,0) NOT NULL REFERENCES tblFase (FaseID),
    RecursoID uniqueidentifier NOT NULL REFERENCES tblRecurso (RecursoID),
    Asunto nvarchar(200) NOT NULL COLLATE NOCASE,
    Observaciones nvarchar COLLATE NOCASE,
    PrioridadID decimal(18,0) NOT NULL REFERENCES tblPrioridad (PrioridadID),
    EstadoID decimal(18,0) NOT NULL REFERENCES tblEstado (EstadoID),
    Progreso decimal(18,0) NOT NULL,
    FechaInicio datetime NOT NULL,
    FechaPrevisionFin datetime NOT NULL,
    FechaFin datetime,
    IsBaja bit NOT NULL DEFAULT 0
);

CREATE TABLE tblHora (
    HoraID INTEGER PRIMARY KEY,
    Fecha datetime NOT NULL,
    TareaID decimal(18,0) NOT NULL REFERENCES tblTarea (TareaID),
    RecursoID uniqueidentifier NOT NULL REFERENCES tblRecurso (RecursoID),
    Horas decimal(18,2) NOT NULL,
    Observaciones nvarchar COLLATE NOCASE
);

CREATE TABLE tblArchivo (
    ArchivoID INTEGER PRIMARY KEY,
    ProyectoID decimal(18,0) NOT NULL REFERENCES tblProyecto (ProyectoID),
    SubCategoriaID decimal(18,0) NOT NULL REFERENCES tblArchivoSubCategoria (SubCategoriaID),
    Nombre nvarchar(100) NOT NULL COLLATE NOCASE,
    Observaciones nvarchar COLLATE NOCASE,
    Ubicacion nvarchar(500) NOT NULL COLLATE NOCASE,
    FechaAlta datetime NOT NULL,
    IsBaja bit NOT NULL DEFAULT 0
);

-- Vistas del modelo TeldeTo

-- Tareas con su prioridad y estado; RecursoID es el recurso asignado
CREATE VIEW vTareas AS
SELECT t.Asunto, p.Nombre AS Prioridad, e.Nombre AS Estado, t.Progreso, t.FechaInicio, t.FechaFin,
       t.TareaID, t.IsBaja, t.RecursoID, t.PrioridadID, t.EstadoID
FROM tblTarea t
JOIN tblPrioridad p ON p.PrioridadID = t.PrioridadID
JOIN tblEstado e ON e.EstadoID = t.EstadoID;

-- Tareas de cada proyecto con el nombre del recurso asignado (Responsable)
CREATE VIEW vTareasEquipo AS
SELECT t.Asunto, p.Nombre AS Prioridad, e.Nombre AS Estado, t.Progreso, t.FechaInicio, t.FechaFin,
       t.TareaID, t.IsBaja, t.PrioridadID, t.EstadoID,
       r.Nombre || ' ' || r.PrimerApellido || COALESCE(' ' || r.SegundoApellido, '') AS Responsable,
       f.ProyectoID
FROM tblTarea t
JOIN tblFase f ON f.FaseID = t.FaseID
JOIN tblPrioridad p ON p.PrioridadID = t.PrioridadID
JOIN tblEstado e ON e.EstadoID = t.EstadoID
LEFT JOIN tblRecurso r ON r.RecursoID = t.RecursoID;

CREATE VIEW vEstadosTareas AS
SELECT EstadoID, Nombre FROM tblEstado WHERE Tipo = 'Tarea';

CREATE VIEW vEstadosProyectos AS
SELECT EstadoID, Nombre FROM tblEstado WHERE Tipo = 'Proyecto';

CREATE VIEW vPrioridadesTareas AS
SELECT PrioridadID, Nombre FROM tblPrioridad;

-- Clientes de los proyectos en los que participa cada recurso
CREATE VIEW vClientesTareas AS
SELECT DISTINCT c.ClienteID, c.Nombre, pr.RecursoID
FROM tblCliente c
JOIN tblProyecto p ON p.ClienteID = c.ClienteID
JOIN tblProyectoRecurso pr ON pr.ProyectoID = p.ProyectoID;

-- Proyectos en los que participa cada recurso, con su cliente
CREATE VIEW vProyectosTareas AS
SELECT p.ProyectoID, p.Nombre, pr.RecursoID, p.ClienteID
FROM tblProyecto p
JOIN tblProyectoRecurso pr ON pr.ProyectoID = p.ProyectoID;

-- Recursos de cada proyecto (a quienes se puede asignar una tarea)
CREATE VIEW vRecursosTareas AS
SELECT pr.ProyectoID, pr.RecursoID,
       r.Nombre || ' ' || r.PrimerApellido || COALESCE(' ' || r.SegundoApellido, '') AS Nombre
FROM tblProyectoRecurso pr
JOIN tblRecurso r ON r.RecursoID = pr.RecursoID;

-- Recursos asociados a cada proyecto
CREATE VIEW vProyectoRecursos AS
SELECT pr.ProyectoID,
       r.Nombre || ' ' || r.PrimerApellido || COALESCE(' ' || r.SegundoApellido, '') AS Nombre,
       pr.RecursoID
FROM tblProyectoRecurso pr
JOIN tblRecurso r ON r.RecursoID = pr.RecursoID;

-- Horas imputadas, con cliente, proyecto, fase y tarea
CREATE VIEW vHoras AS
SELECT h.Fecha, c.Nombre AS Cliente, p.Nombre AS Proyecto, f.Nombre AS Fase, t.Asunto AS Tarea,
       h.Horas, h.RecursoID, h.HoraID
FROM tblHora h
JOIN tblTarea t ON t.TareaID = h.TareaID
JOIN tblFase f ON f.FaseID = t.FaseID
JOIN tblProyecto p ON p.ProyectoID = f.ProyectoID
JOIN tblCliente c ON c.ClienteID = p.ClienteID;

-- Gastos de los recursos, con cliente, proyecto y tipo de gasto
CREATE VIEW vGastos AS
SELECT gr.GastoID, gr.Fecha, gr.RecursoID, c.Nombre AS Cliente, p.Nombre AS Proyecto, g.Nombre AS Gasto,
       gr.Importe, p.IsBaja
FROM tblGastoRecurso gr
JOIN tblGasto g ON g.GastoID = gr.GastoID
JOIN tblProyecto p ON p.ProyectoID = g.ProyectoID
JOIN tblCliente c ON c.ClienteID = p.ClienteID;

-- Archivos con cliente, proyecto, categoría y subcategoría
CREATE VIEW vArchivos AS
SELECT a.ArchivoID, a.ProyectoID, c.Nombre AS Cliente, p.Nombre AS Proyecto, ca.Nombre AS Categoria,
       sc.Nombre AS SubCategoria, a.Nombre AS Archivo, a.IsBaja
FROM tblArchivo a
JOIN tblProyecto p ON p.ProyectoID = a.ProyectoID
JOIN tblCliente c ON c.ClienteID = p.ClienteID
JOIN tblArchivoSubCategoria sc ON sc.SubCategoriaID = a.SubCategoriaID
JOIN tblArchivoCategoria ca ON ca.CategoriaID = sc.CategoriaID;

-- Proyectos de cada recurso (los que tiene asociados)
CREATE VIEW vProyectos AS
SELECT c.Nombre AS Cliente, p.Nombre AS Proyecto, e.Nombre AS Estado, p.FechaInicio, p.FechaFin,
       p.ClienteID, p.ProyectoID, p.EstadoID, pr.RecursoID, p.IsBaja
FROM tblProyecto p
JOIN tblProyectoRecurso pr ON pr.ProyectoID = p.ProyectoID
JOIN tblCliente c ON c.ClienteID = p.ClienteID
JOIN tblEstado e ON e.EstadoID = p.EstadoID;

-- Todos los proyectos
CREATE VIEW vProyectosAll AS
SELECT c.Nombre AS Cliente, p.Nombre AS Proyecto, e.Nombre AS Estado, p.FechaInicio, p.FechaFin,
       p.ClienteID, p.ProyectoID, p.EstadoID, p.IsBaja
FROM tblProyecto p
JOIN tblCliente c ON c.ClienteID = p.ClienteID
JOIN tblEstado e ON e.EstadoID = p.EstadoID;

-- Cuentas de usuario y roles (proveedores de pertenencia y de roles)

CREATE TABLE aspnet_Users (
    UserId uniqueidentifier PRIMARY KEY,
    UserName nvarchar(256) NOT NULL COLLATE NOCASE UNIQUE,
    Email nvarchar(256) COLLATE NOCASE,
    Password nvarchar(128) NOT NULL,
    PasswordSalt nvarchar(128) NOT NULL,
    IsApproved bit NOT NULL DEFAULT 1,
    IsLockedOut bit NOT NULL DEFAULT 0,
    CreateDate datetime NOT NULL,
    LastLoginDate datetime
);

CREATE TABLE aspnet_Roles (
    RoleName nvarchar(256) PRIMARY KEY COLLATE NOCASE
);

CREATE TABLE aspnet_UsersInRoles (
    UserId uniqueidentifier NOT NULL,
    RoleName nvarchar(256) NOT NULL COLLATE NOCASE,
    PRIMARY KEY (UserId, RoleName)
);

-- Procedimientos de los informes: el sustituto de SQL Server ejecuta 'definition'
CREATE TABLE sys_procedures (
    name nvarchar(128) PRIMARY KEY,
    definition nvarchar
);

-- Datos iniciales

INSERT INTO tblEstado (EstadoID, Nombre, Tipo) VALUES
    (1, 'Pendiente', 'Proyecto'),
    (2, 'En curso', 'Proyecto'),
    (3, 'Finalizado', 'Proyecto'),
    (4, 'Cancelado', 'Proyecto'),
    (5, 'Pendiente', 'Tarea'),
    (6, 'En curso', 'Tarea'),
    (7, 'Finalizada', 'Tarea'),
    (8, 'Cancelada', 'Tarea');

INSERT INTO tblPrioridad (PrioridadID, Nombre, DiasPrevision) VALUES
    (1, 'Baja', 15),
    (2, 'Normal', 7),
    (3, 'Alta', 3),
    (4, 'Urgente', 1);

INSERT INTO tblArchivoCategoria (CategoriaID, Nombre, Icono, OrdenPresentacion) VALUES
    (1, 'Documentación', NULL, 1),
    (2, 'Gestión', NULL, 2),
    (3, 'Otros', NULL, 3);

INSERT INTO tblArchivoSubCategoria (SubCategoriaID, CategoriaID, Nombre, Icono, OrdenPresentacion) VALUES
    (1, 1, 'Análisis', NULL, 1),
    (2, 1, 'Diseño', NULL, 2),
    (3, 1, 'Manual de usuario', NULL, 3),
    (4, 2, 'Actas', NULL, 1),
    (5, 2, 'Presupuestos', NULL, 2),
    (6, 2, 'Facturas', NULL, 3),
    (7, 3, 'General', NULL, 1);

INSERT INTO aspnet_Roles (RoleName) VALUES ('Administrador'), ('Jefe de proyecto'), ('Empleado');

-- Administrador: admin / Admin.2026; UserId = RecursoID = 3f2504e0-4f89-11d3-9a0c-0305e82c3301
INSERT INTO aspnet_Users (UserId, UserName, Email, Password, PasswordSalt, IsApproved, IsLockedOut, CreateDate, LastLoginDate)
VALUES (X'E004253F894FD3119A0C0305E82C3301', 'admin', 'admin@daltano.local',
        'OKe8AL8zOaVkAzppVwezXHbOxYf5V+63W5HbukoLcw4=', 'c2FsdERhbHRhTm8=', 1, 0, '2026-01-01 00:00:00', NULL);

INSERT INTO aspnet_UsersInRoles (UserId, RoleName) VALUES (X'E004253F894FD3119A0C0305E82C3301', 'Administrador');

INSERT INTO tblRecurso (RecursoID, DNI, Nombre, PrimerApellido, SegundoApellido, Direccion, Poblacion, CodigoPostal,
                        Telefono, Email, CosteHora, ColorID, IsBaja)
VALUES (X'E004253F894FD3119A0C0305E82C3301', '00000000T', 'Administrador', 'DaltaNo', NULL, NULL, NULL, NULL,
        NULL, 'admin@daltano.local', 0, '3366CC', 0);

COMMIT;

-- Procedimientos de los informes (Visor): un parámetro ausente (NULL) no filtra
INSERT INTO sys_procedures (name, definition) VALUES
('spFichaProyectos', '
SELECT p.Nombre AS Proyecto, c.Nombre AS Cliente, e.Nombre AS Estado, p.Descripcion,
       p.FechaInicio, p.FechaFin, p.FechaCerrado, p.ImporteTotal,
       (SELECT COUNT(*) FROM tblFase f WHERE f.ProyectoID = p.ProyectoID) AS Fases,
       (SELECT COUNT(*) FROM tblTarea t JOIN tblFase f ON f.FaseID = t.FaseID WHERE f.ProyectoID = p.ProyectoID) AS Tareas,
       COALESCE((SELECT SUM(f.Horas) FROM tblFase f WHERE f.ProyectoID = p.ProyectoID), 0) AS HorasPrevistas,
       COALESCE((SELECT SUM(h.Horas) FROM tblHora h JOIN tblTarea t ON t.TareaID = h.TareaID
                 JOIN tblFase f ON f.FaseID = t.FaseID WHERE f.ProyectoID = p.ProyectoID), 0) AS HorasReales
FROM tblProyecto p
JOIN tblCliente c ON c.ClienteID = p.ClienteID
JOIN tblEstado e ON e.EstadoID = p.EstadoID
WHERE p.ProyectoID = @ProyectoID'),
('spCumplimientoProyectos', '
SELECT p.Nombre AS Proyecto, f.Nombre AS Fase, f.Horas AS HorasPrevistas,
       COALESCE((SELECT SUM(h.Horas) FROM tblHora h JOIN tblTarea t ON t.TareaID = h.TareaID WHERE t.FaseID = f.FaseID), 0) AS HorasReales,
       (SELECT COUNT(*) FROM tblTarea t WHERE t.FaseID = f.FaseID) AS Tareas,
       (SELECT COUNT(*) FROM tblTarea t JOIN tblEstado e ON e.EstadoID = t.EstadoID
        WHERE t.FaseID = f.FaseID AND e.Nombre = ''Finalizada'') AS TareasFinalizadas,
       COALESCE((SELECT ROUND(AVG(t.Progreso)) FROM tblTarea t WHERE t.FaseID = f.FaseID), 0) AS Cumplimiento
FROM tblFase f
JOIN tblProyecto p ON p.ProyectoID = f.ProyectoID
WHERE f.ProyectoID = @ProyectoID
ORDER BY f.OrdenPresentacion, f.FaseID'),
('spListaDocumentosProyectos', '
SELECT p.Nombre AS Proyecto, ca.Nombre AS Categoria, sc.Nombre AS SubCategoria, a.Nombre AS Archivo,
       a.Observaciones, a.FechaAlta
FROM tblArchivo a
JOIN tblProyecto p ON p.ProyectoID = a.ProyectoID
JOIN tblArchivoSubCategoria sc ON sc.SubCategoriaID = a.SubCategoriaID
JOIN tblArchivoCategoria ca ON ca.CategoriaID = sc.CategoriaID
WHERE a.ProyectoID = @ProyectoID
ORDER BY ca.OrdenPresentacion, sc.OrdenPresentacion, a.Nombre'),
('spListaProyectos', '
SELECT c.Nombre AS Cliente, p.Nombre AS Proyecto, e.Nombre AS Estado, p.FechaInicio, p.FechaFin,
       p.FechaCerrado, p.ImporteTotal
FROM tblProyecto p
JOIN tblCliente c ON c.ClienteID = p.ClienteID
JOIN tblEstado e ON e.EstadoID = p.EstadoID
WHERE (@ProyectoID IS NULL OR p.ProyectoID = @ProyectoID)
  AND (@FechaInicioDesde IS NULL OR date(p.FechaInicio) >= date(@FechaInicioDesde))
  AND (@FechaInicioHasta IS NULL OR date(p.FechaInicio) <= date(@FechaInicioHasta))
  AND (@FechaFinDesde IS NULL OR date(p.FechaFin) >= date(@FechaFinDesde))
  AND (@FechaFinHasta IS NULL OR date(p.FechaFin) <= date(@FechaFinHasta))
  AND (@FechaCerradoDesde IS NULL OR date(p.FechaCerrado) >= date(@FechaCerradoDesde))
  AND (@FechaCerradoHasta IS NULL OR date(p.FechaCerrado) <= date(@FechaCerradoHasta))
  AND (@EstadoID IS NULL OR p.EstadoID = @EstadoID)
  AND (@Recurso IS NULL OR p.ProyectoID IN (SELECT pr.ProyectoID FROM tblProyectoRecurso pr WHERE pr.RecursoID = @Recurso))
ORDER BY c.Nombre, p.Nombre'),
('spListaProyectosDesvios', '
SELECT Cliente, Proyecto, Estado, ImporteTotal, HorasPrevistas, HorasReales, HorasReales - HorasPrevistas AS DesvioHoras,
       CosteHoras, Gastos, ImporteTotal - CosteHoras - Gastos AS Desvio
FROM (SELECT c.Nombre AS Cliente, p.Nombre AS Proyecto, e.Nombre AS Estado, p.ImporteTotal,
             COALESCE((SELECT SUM(f.Horas) FROM tblFase f WHERE f.ProyectoID = p.ProyectoID), 0) AS HorasPrevistas,
             COALESCE((SELECT SUM(h.Horas) FROM tblHora h JOIN tblTarea t ON t.TareaID = h.TareaID
                       JOIN tblFase f ON f.FaseID = t.FaseID WHERE f.ProyectoID = p.ProyectoID), 0) AS HorasReales,
             COALESCE((SELECT SUM(h.Horas * r.CosteHora) FROM tblHora h JOIN tblRecurso r ON r.RecursoID = h.RecursoID
                       JOIN tblTarea t ON t.TareaID = h.TareaID JOIN tblFase f ON f.FaseID = t.FaseID
                       WHERE f.ProyectoID = p.ProyectoID), 0) AS CosteHoras,
             COALESCE((SELECT SUM(gr.Importe) FROM tblGastoRecurso gr JOIN tblGasto g ON g.GastoID = gr.GastoID
                       WHERE g.ProyectoID = p.ProyectoID), 0) AS Gastos
      FROM tblProyecto p
      JOIN tblCliente c ON c.ClienteID = p.ClienteID
      JOIN tblEstado e ON e.EstadoID = p.EstadoID
      WHERE (@ProyectoID IS NULL OR p.ProyectoID = @ProyectoID)
        AND (@FechaInicioDesde IS NULL OR date(p.FechaInicio) >= date(@FechaInicioDesde))
        AND (@FechaInicioHasta IS NULL OR date(p.FechaInicio) <= date(@FechaInicioHasta))
        AND (@FechaFinDesde IS NULL OR date(p.FechaFin) >= date(@FechaFinDesde))
        AND (@FechaFinHasta IS NULL OR date(p.FechaFin) <= date(@FechaFinHasta))
        AND (@FechaCerradoDesde IS NULL OR date(p.FechaCerrado) >= date(@FechaCerradoDesde))
        AND (@FechaCerradoHasta IS NULL OR date(p.FechaCerrado) <= date(@FechaCerradoHasta))
        AND (@EstadoID IS NULL OR p.EstadoID = @EstadoID)
        AND (@Recurso IS NULL OR p.ProyectoID IN (SELECT pr.ProyectoID FROM tblProyectoRecurso pr WHERE pr.RecursoID = @Recurso)))
ORDER BY Cliente, Proyecto'),
('spListaTareas', '
SELECT c.Nombre AS Cliente, p.Nombre AS Proyecto, f.Nombre AS Fase, t.Asunto,
       r.Nombre || '' '' || r.PrimerApellido || COALESCE('' '' || r.SegundoApellido, '''') AS Responsable,
       pr.Nombre AS Prioridad, e.Nombre AS Estado, t.Progreso, t.FechaInicio, t.FechaPrevisionFin, t.FechaFin
FROM tblTarea t
JOIN tblFase f ON f.FaseID = t.FaseID
JOIN tblProyecto p ON p.ProyectoID = f.ProyectoID
JOIN tblCliente c ON c.ClienteID = p.ClienteID
JOIN tblRecurso r ON r.RecursoID = t.RecursoID
JOIN tblPrioridad pr ON pr.PrioridadID = t.PrioridadID
JOIN tblEstado e ON e.EstadoID = t.EstadoID
WHERE (@ProyectoID IS NULL OR f.ProyectoID = @ProyectoID)
  AND (@Responsable IS NULL OR t.RecursoID = @Responsable)
  AND (@FechaInicioDesde IS NULL OR date(t.FechaInicio) >= date(@FechaInicioDesde))
  AND (@FechaInicioHasta IS NULL OR date(t.FechaInicio) <= date(@FechaInicioHasta))
  AND (@FechaFinDesde IS NULL OR date(t.FechaFin) >= date(@FechaFinDesde))
  AND (@FechaFinHasta IS NULL OR date(t.FechaFin) <= date(@FechaFinHasta))
  AND (@FechaPrevisionDesde IS NULL OR date(t.FechaPrevisionFin) >= date(@FechaPrevisionDesde))
  AND (@FechaPrevisionHasta IS NULL OR date(t.FechaPrevisionFin) <= date(@FechaPrevisionHasta))
  AND (@EstadoID IS NULL OR t.EstadoID = @EstadoID)
  AND (@PrioridadID IS NULL OR t.PrioridadID = @PrioridadID)
  AND (@Recurso IS NULL OR t.RecursoID = @Recurso
       OR f.ProyectoID IN (SELECT x.ProyectoID FROM tblProyectoRecurso x WHERE x.RecursoID = @Recurso))
ORDER BY c.Nombre, p.Nombre, t.FechaInicio, t.Asunto');
