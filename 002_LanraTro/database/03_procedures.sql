-- LanraTro database: the 19 stored procedures the program calls (KRN_ProcedimientosAlmacenados.vb),
-- as MariaDB procedures, and two catalogue functions its SQL uses. Load after 01_tables.sql with
--   SET SESSION sql_mode='MSSQL,NO_BACKSLASH_ESCAPES,STRICT_TRANS_TABLES';
-- Their bodies are not in the program's source; each is written from its caller. Parameters keep
-- the program's names without the @ and come in the order the program adds them; an OUTPUT
-- parameter is OUT. None returns a result set: every caller only runs ExecuteNonQuery and reads
-- @Retorno. Inside the bodies every column is qualified with its table's alias, because in a
-- MariaDB routine a bare name that is also a parameter (UID, APPN, TIPO, ...) means the parameter.
--
-- The session tables behind them (01_tables.sql):
--   [CONEXIONES]       one row per workstation (UID = the program's IDPC) and application (APPN)
--                      that is logged in, with user, post, PIDC/PIDS, LAN/WAN and the time stamp TAS;
--   [USUARIOS ESTADO]  the system-close flag of each workstation and application;
--   [FECHA ACTUAL]     the date and time each workstation last recorded;
--   [BLOQUEOS]         record locks taken by USR_SQL.INGRESAR_BLOQUEO.
SET NAMES utf8mb4;
SET SESSION sql_mode='MSSQL,NO_BACKSLASH_ESCAPES,STRICT_TRANS_TABLES';

DROP PROCEDURE IF EXISTS prOBTENER_PARAMETRO;
DROP PROCEDURE IF EXISTS prTIME_SERVER;
DROP PROCEDURE IF EXISTS prDEVOLVER_EQUIPO_LOGUEADO;
DROP PROCEDURE IF EXISTS prDEVOLVER_PERFIL_EQUIPO_LOGUEADO;
DROP PROCEDURE IF EXISTS prPERMITE_ACCION;
DROP PROCEDURE IF EXISTS prELIMINAR_USUARIO_LOGUEADO;
DROP PROCEDURE IF EXISTS prBUSCAR_USUARIO_LOGUEADO;
DROP PROCEDURE IF EXISTS prAUTENTICAR_EQUIPO_LOGUEADO;
DROP PROCEDURE IF EXISTS prLEER_ESTADO_CIERRE_SISTEMA;
DROP PROCEDURE IF EXISTS prBUSCAR_PUESTO_LOGUEADO;
DROP PROCEDURE IF EXISTS prBUSCAR_PUESTO_BLOQUEADO;
DROP PROCEDURE IF EXISTS prELIMINAR_USUARIO_ESTADO;
DROP PROCEDURE IF EXISTS prINGRESAR_USUARIO_LOGUEADO;
DROP PROCEDURE IF EXISTS prDEVOLVER_SUCURSAL_EQUIPO_LOGUEADO;
DROP PROCEDURE IF EXISTS prGUARDA_FECHA_ACTUAL;
DROP PROCEDURE IF EXISTS prSETEAR_ESTADO_CIERRE_SISTEMA;
DROP PROCEDURE IF EXISTS prELIMINAR_BLOQUEOS;
DROP PROCEDURE IF EXISTS prSETEAR_TAS;
DROP PROCEDURE IF EXISTS prBACKUP;
DROP FUNCTION IF EXISTS OBJECT_ID;
DROP FUNCTION IF EXISTS COLUMNPROPERTY;

DELIMITER //

-- The value of a system parameter ([PARAMETROS SISTEMA].VALOR by CODIGO). An unknown code leaves
-- Retorno NULL, which the caller turns into "?".
CREATE PROCEDURE prOBTENER_PARAMETRO(IN Tag VARCHAR(15), OUT Retorno VARCHAR(100))
BEGIN
  SET Retorno = (SELECT p.VALOR FROM [PARAMETROS SISTEMA] p WHERE p.CODIGO = Tag LIMIT 1);
END //

-- The server's date and time.
CREATE PROCEDURE prTIME_SERVER(OUT Retorno DATETIME)
BEGIN
  SET Retorno = NOW();
END //

-- The user logged in on this workstation (IDPC), or '' when none is.
CREATE PROCEDURE prDEVOLVER_EQUIPO_LOGUEADO(IN IDPC VARCHAR(100), OUT Retorno VARCHAR(24))
BEGIN
  SET Retorno = IFNULL((SELECT c.USUARIO FROM [CONEXIONES] c WHERE c.UID = IDPC
                        ORDER BY c.ID_CONEXION DESC LIMIT 1), '');
END //

-- The profile name of the user, who must belong to the branch of this workstation (PIDC, PIDS)
-- and be neither suspended nor removed; '' otherwise.
CREATE PROCEDURE prDEVOLVER_PERFIL_EQUIPO_LOGUEADO(IN Usuario VARCHAR(100), IN PIDC VARCHAR(50), IN PIDS VARCHAR(50),
                                                   OUT Retorno VARCHAR(40))
BEGIN
  SET Retorno = IFNULL((SELECT p.PERFIL
                        FROM [USUARIOS] u
                        JOIN [PERFILES USUARIOS] p ON p.ID_PERFIL = u.ID_PERFIL
                        JOIN [SUCURSALES] s ON s.ID_SUCURSAL = u.ID_SUCURSAL
                        WHERE u.ALIAS = Usuario AND s.PIDC = PIDC AND s.PIDS = PIDS
                          AND IFNULL(u.SUSPENDIDO_B, 0) = 0 AND IFNULL(u.BAJA_B, 0) = 0
                        LIMIT 1), '');
END //

-- Whether the profile may use the menu entry TagMenu: its [ARBOL PERMISOS] row has CHECK_B set.
-- No row denies.
CREATE PROCEDURE prPERMITE_ACCION(IN PerfilUsuario VARCHAR(40), IN TagMenu VARCHAR(40), OUT Retorno TINYINT(1))
BEGIN
  SET Retorno = IFNULL((SELECT a.CHECK_B
                        FROM [ARBOL PERMISOS] a
                        JOIN [PERFILES USUARIOS] p ON p.ID_PERFIL = a.ID_PERFIL
                        WHERE p.PERFIL = PerfilUsuario AND a.TAG = TagMenu
                        LIMIT 1), 0);
END //

-- Removes the login of this workstation in this application.
CREATE PROCEDURE prELIMINAR_USUARIO_LOGUEADO(IN IDPC VARCHAR(100), IN APPN VARCHAR(100))
BEGIN
  DELETE c FROM [CONEXIONES] c WHERE c.UID = IDPC AND c.APPN = APPN;
END //

-- Whether the user is already logged in to this application (on any workstation).
CREATE PROCEDURE prBUSCAR_USUARIO_LOGUEADO(IN msUsuarioActivo VARCHAR(100), IN APPN VARCHAR(100), OUT Retorno TINYINT(1))
BEGIN
  SET Retorno = EXISTS (SELECT 1 FROM [CONEXIONES] c WHERE c.USUARIO = msUsuarioActivo AND c.APPN = APPN);
END //

-- Whether the user is accepted on the workstation identified by PIDC and PIDS: an active user
-- whose branch is the workstation's.
CREATE PROCEDURE prAUTENTICAR_EQUIPO_LOGUEADO(IN Usuario VARCHAR(100), IN PIDC VARCHAR(50), IN PIDS VARCHAR(50),
                                              OUT Retorno TINYINT(1))
BEGIN
  SET Retorno = EXISTS (SELECT 1
                        FROM [USUARIOS] u
                        JOIN [SUCURSALES] s ON s.ID_SUCURSAL = u.ID_SUCURSAL
                        WHERE u.ALIAS = Usuario AND s.PIDC = PIDC AND s.PIDS = PIDS
                          AND IFNULL(u.SUSPENDIDO_B, 0) = 0 AND IFNULL(u.BAJA_B, 0) = 0);
END //

-- The system-close flag of this workstation and application: 1 when the program was closed
-- properly (or never ran here), 0 while it runs or after it ended without closing.
CREATE PROCEDURE prLEER_ESTADO_CIERRE_SISTEMA(IN PIDC VARCHAR(50), IN PIDS VARCHAR(50), IN UID VARCHAR(100),
                                              IN APPN VARCHAR(100), OUT Retorno TINYINT(1))
BEGIN
  SET Retorno = IFNULL((SELECT e.CIERRE_B FROM [USUARIOS ESTADO] e
                        WHERE e.PIDC = PIDC AND e.PIDS = PIDS AND e.UID = UID AND e.APPN = APPN
                        LIMIT 1), 1);
END //

-- Whether this workstation has a login recorded for this application.
CREATE PROCEDURE prBUSCAR_PUESTO_LOGUEADO(IN PIDC VARCHAR(50), IN PIDS VARCHAR(50), IN UID VARCHAR(100),
                                          IN APPN VARCHAR(100), OUT Retorno TINYINT(1))
BEGIN
  SET Retorno = EXISTS (SELECT 1 FROM [CONEXIONES] c
                        WHERE c.PIDC = PIDC AND c.PIDS = PIDS AND c.UID = UID AND c.APPN = APPN);
END //

-- Whether this workstation holds record locks in this application.
CREATE PROCEDURE prBUSCAR_PUESTO_BLOQUEADO(IN PIDC VARCHAR(50), IN PIDS VARCHAR(50), IN UID VARCHAR(100),
                                           IN APPN VARCHAR(100), OUT Retorno TINYINT(1))
BEGIN
  SET Retorno = EXISTS (SELECT 1 FROM [BLOQUEOS] b
                        WHERE b.PIDC = PIDC AND b.PIDS = PIDS AND b.UID = UID AND b.APPN = APPN);
END //

-- Removes the state row of this workstation and application.
CREATE PROCEDURE prELIMINAR_USUARIO_ESTADO(IN PIDC VARCHAR(50), IN PIDS VARCHAR(50), IN UID VARCHAR(100),
                                           IN APPN VARCHAR(100))
BEGIN
  DELETE e FROM [USUARIOS ESTADO] e WHERE e.PIDC = PIDC AND e.PIDS = PIDS AND e.UID = UID AND e.APPN = APPN;
END //

-- Records the user and post as logged in on this workstation and application. A workstation has
-- one login per application, so an older one is replaced.
CREATE PROCEDURE prINGRESAR_USUARIO_LOGUEADO(IN Usuario VARCHAR(100), IN Puesto VARCHAR(100), IN PIDC VARCHAR(50),
                                             IN PIDS VARCHAR(50), IN UID VARCHAR(100), IN APPN VARCHAR(100),
                                             IN TIPO VARCHAR(10), IN GUID VARCHAR(100), IN IDSESSION VARCHAR(100))
BEGIN
  DELETE c FROM [CONEXIONES] c WHERE c.UID = UID AND c.APPN = APPN;
  INSERT INTO [CONEXIONES] (USUARIO, PUESTO, PIDC, PIDS, UID, APPN, TIPO, GUID, IDSESSION, FECHA_INGRESO, TAS)
  VALUES (Usuario, Puesto, PIDC, PIDS, UID, APPN, TIPO, GUID, IDSESSION, NOW(), NOW());
END //

-- The branch (SUCURSAL) of this workstation, found by PIDC and PIDS; failing that the user's own
-- branch; 'Desconocido' when neither is known (the caller's own fallback text).
CREATE PROCEDURE prDEVOLVER_SUCURSAL_EQUIPO_LOGUEADO(IN Usuario VARCHAR(100), IN PIDC VARCHAR(50), IN PIDS VARCHAR(50),
                                                     OUT Retorno VARCHAR(40))
BEGIN
  SET Retorno = COALESCE(
      (SELECT s.SUCURSAL FROM [SUCURSALES] s WHERE s.PIDC = PIDC AND s.PIDS = PIDS ORDER BY s.ID_SUCURSAL LIMIT 1),
      (SELECT s.SUCURSAL FROM [USUARIOS] u JOIN [SUCURSALES] s ON s.ID_SUCURSAL = u.ID_SUCURSAL
        WHERE u.ALIAS = Usuario LIMIT 1),
      'Desconocido');
END //

-- Records today's date and the time text with user, post, workstation, application and LAN/WAN,
-- one row per workstation and application. Retorno is the row's ID.
CREATE PROCEDURE prGUARDA_FECHA_ACTUAL(IN Fecha DATETIME, IN Hora VARCHAR(50), IN Usuario VARCHAR(100),
                                       IN Puesto VARCHAR(100), IN PIDC VARCHAR(50), IN PIDS VARCHAR(50),
                                       IN UID VARCHAR(100), IN APPN VARCHAR(100), IN TIPO VARCHAR(10),
                                       OUT Retorno INT)
BEGIN
  SET Retorno = (SELECT f.ID FROM [FECHA ACTUAL] f WHERE f.UID = UID AND f.APPN = APPN LIMIT 1);
  IF Retorno IS NULL THEN
    INSERT INTO [FECHA ACTUAL] (FECHA, HORA, USUARIO, PUESTO, PIDC, PIDS, UID, APPN, TIPO)
    VALUES (Fecha, Hora, Usuario, Puesto, PIDC, PIDS, UID, APPN, TIPO);
    SET Retorno = LAST_INSERT_ID();
  ELSE
    UPDATE [FECHA ACTUAL] f
       SET f.FECHA = Fecha, f.HORA = Hora, f.USUARIO = Usuario, f.PUESTO = Puesto, f.PIDC = PIDC, f.PIDS = PIDS, f.TIPO = TIPO
     WHERE f.ID = Retorno;
  END IF;
END //

-- Sets the system-close flag of this workstation and application to Valor; Retorno is 1 once set.
CREATE PROCEDURE prSETEAR_ESTADO_CIERRE_SISTEMA(IN PIDC VARCHAR(50), IN PIDS VARCHAR(50), IN UID VARCHAR(100),
                                                IN APPN VARCHAR(100), IN Valor TINYINT(1), OUT Retorno TINYINT(1))
BEGIN
  IF EXISTS (SELECT 1 FROM [USUARIOS ESTADO] e WHERE e.PIDC = PIDC AND e.PIDS = PIDS AND e.UID = UID AND e.APPN = APPN) THEN
    UPDATE [USUARIOS ESTADO] e SET e.CIERRE_B = Valor, e.FECHA = NOW()
     WHERE e.PIDC = PIDC AND e.PIDS = PIDS AND e.UID = UID AND e.APPN = APPN;
  ELSE
    INSERT INTO [USUARIOS ESTADO] (PIDC, PIDS, UID, APPN, CIERRE_B, FECHA) VALUES (PIDC, PIDS, UID, APPN, Valor, NOW());
  END IF;
  SET Retorno = 1;
END //

-- Removes the record locks this workstation holds in this application.
CREATE PROCEDURE prELIMINAR_BLOQUEOS(IN UID VARCHAR(100), IN APPN VARCHAR(100))
BEGIN
  DELETE b FROM [BLOQUEOS] b WHERE b.UID = UID AND b.APPN = APPN;
END //

-- Renews the time stamp (TAS) of this workstation's login; Retorno is 1 when the login exists.
CREATE PROCEDURE prSETEAR_TAS(IN APPN VARCHAR(100), IN IDPC VARCHAR(100), IN GUID VARCHAR(100), OUT Retorno TINYINT(1))
BEGIN
  UPDATE [CONEXIONES] c SET c.TAS = NOW(), c.GUID = GUID WHERE c.UID = IDPC AND c.APPN = APPN;
  SET Retorno = EXISTS (SELECT 1 FROM [CONEXIONES] c WHERE c.UID = IDPC AND c.APPN = APPN);
END //

-- A backup of database BASE on server IP. A MariaDB routine cannot write a dump file, so this one
-- answers 0 (not done) and records nothing; the dump itself is the stand-in's answer to the
-- program's BACKUP DATABASE statement (USR_SQL.BACKUP_RESTORE_SQL).
CREATE PROCEDURE prBACKUP(IN IP VARCHAR(100), IN BASE VARCHAR(100), OUT Retorno TINYINT(1))
BEGIN
  SET Retorno = 0;
END //

-- Two catalogue functions of the program's own SQL (USR_SQL.DEVOLVER_LONGITUD_CAMPO_SQL:
-- SELECT COLUMNPROPERTY(OBJECT_ID(@Tabla),@Campo,'PRECISION'), the length a text box allows).
-- OBJECT_ID gives the table's name when it exists here (NULL otherwise); COLUMNPROPERTY with
-- 'PRECISION' gives the column's length in characters, or its numeric precision.
CREATE FUNCTION OBJECT_ID(Nombre VARCHAR(200)) RETURNS VARCHAR(200)
READS SQL DATA
BEGIN
  RETURN (SELECT t.TABLE_NAME FROM information_schema.TABLES t
           WHERE t.TABLE_SCHEMA = DATABASE() AND t.TABLE_NAME = TRIM(BOTH ']' FROM TRIM(LEADING '[' FROM Nombre)) LIMIT 1);
END //

CREATE FUNCTION COLUMNPROPERTY(Objeto VARCHAR(200), Columna VARCHAR(200), Propiedad VARCHAR(50)) RETURNS INT
READS SQL DATA
BEGIN
  IF Propiedad <> 'PRECISION' THEN
    RETURN NULL;
  END IF;
  RETURN (SELECT CAST(COALESCE(c.CHARACTER_MAXIMUM_LENGTH, c.NUMERIC_PRECISION, c.DATETIME_PRECISION) AS SIGNED)
            FROM information_schema.COLUMNS c
           WHERE c.TABLE_SCHEMA = DATABASE() AND c.TABLE_NAME = Objeto AND c.COLUMN_NAME = Columna LIMIT 1);
END //

DELIMITER ;

-- DEPOSITOS.ACTIVO_B is a SQL Server bit, where any value but 0 is kept as 1: AbmDepositos saves
-- its check box as CInt(Checked), which is -1, and the lists ask for ACTIVO_B = 1.
CREATE OR REPLACE TRIGGER DEPOSITOS_ACTIVO_INS BEFORE INSERT ON [DEPOSITOS] FOR EACH ROW SET NEW.ACTIVO_B = NEW.ACTIVO_B <> 0;
CREATE OR REPLACE TRIGGER DEPOSITOS_ACTIVO_UPD BEFORE UPDATE ON [DEPOSITOS] FOR EACH ROW SET NEW.ACTIVO_B = NEW.ACTIVO_B <> 0;
