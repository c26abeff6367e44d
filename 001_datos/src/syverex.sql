-- syverex.sql: la base de datos del programa en MariaDB (tablas, vistas, datos iniciales y, al
-- final, los procedimientos almacenados). La carga scripts/setup-db.sh en una base ya creada con
-- utf8mb4; el servidor corre con lower_case_table_names=1 y sql_mode con MSSQL (textos entre
-- comillas simples). Las claves las asigna el programa (máximo + 1): ninguna es AUTO_INCREMENT.

-- ---------------------------------------------------------------------------------------------
-- Tablas (28 entidades y la tabla de unión CL_REFE entre REFERENC y LIBROS)
-- ---------------------------------------------------------------------------------------------

CREATE TABLE TIPOMATERIAL (
  TIPO SMALLINT NOT NULL,
  NOMB VARCHAR(255) NULL,
  DIASPRESTAMO SMALLINT NULL,
  PRIMARY KEY (TIPO)
);

CREATE TABLE GENECINE (
  NUGE INT NOT NULL,
  NOMB VARCHAR(255) NULL,
  TIPO SMALLINT NULL,
  IdGene INT NOT NULL,
  PRIMARY KEY (NUGE)
);

CREATE TABLE TIPOFORMGENE (
  TIPO SMALLINT NOT NULL,
  NUFO SMALLINT NOT NULL,
  NUGE INT NOT NULL,
  PRIMARY KEY (TIPO, NUFO, NUGE),
  CONSTRAINT FK_TIPOFORMGENE_TIPOMATERIAL FOREIGN KEY (TIPO) REFERENCES TIPOMATERIAL (TIPO) ON DELETE RESTRICT,
  CONSTRAINT FK_TIPOFORMGENE_GENECINE FOREIGN KEY (NUGE) REFERENCES GENECINE (NUGE) ON DELETE RESTRICT
);

CREATE TABLE LIBROS (
  NULI DOUBLE NOT NULL,
  AUTO VARCHAR(255) NULL,
  AUT1 VARCHAR(255) NULL,
  TITU VARCHAR(255) NULL,
  TIT1 VARCHAR(255) NULL,
  NUCO VARCHAR(50) NULL,
  VALO VARCHAR(255) NULL,
  EDIC VARCHAR(255) NULL,
  VOLU VARCHAR(255) NULL,
  CIUD VARCHAR(255) NULL,
  ANOP VARCHAR(255) NULL,
  PAGI VARCHAR(255) NULL,
  EDIT VARCHAR(255) NULL,
  ISBN VARCHAR(255) NULL,
  OBSE TEXT NULL,
  SOLI DATETIME NULL,
  SIGL VARCHAR(255) NULL,
  NOTA TEXT NULL,
  UBIC VARCHAR(255) NULL,
  LETI VARCHAR(255) NULL,
  AUT2 VARCHAR(255) NULL,
  TORI VARCHAR(255) NULL,
  TRAD VARCHAR(255) NULL,
  TAMA VARCHAR(255) NULL,
  COLE VARCHAR(255) NULL,
  FORM SMALLINT NULL,
  ADAP VARCHAR(255) NULL,
  PUBL SMALLINT NULL,
  IDIO SMALLINT NULL,
  FOTO VARCHAR(50) NULL,
  TIPO SMALLINT NULL,
  GENE INT NULL,
  FICH TINYINT(1) NOT NULL DEFAULT 0,
  CONS TINYINT(1) NOT NULL DEFAULT 0,
  DESI TINYINT(1) NOT NULL DEFAULT 0,
  IDCAL SMALLINT NULL,
  FORM1 SMALLINT NULL,
  PRIMARY KEY (NULI),
  CONSTRAINT FK_LIBROS_TIPOMATERIAL FOREIGN KEY (TIPO) REFERENCES TIPOMATERIAL (TIPO) ON DELETE RESTRICT
);

CREATE TABLE SOCIOS (
  NUSO DOUBLE NOT NULL,
  APEL VARCHAR(255) NULL,
  NOMB VARCHAR(255) NULL,
  ALTA DATETIME NULL,
  BAJA DATETIME NULL,
  DIRE VARCHAR(255) NULL,
  TELE VARCHAR(255) NULL,
  CODI VARCHAR(255) NULL,
  OBSE TEXT NULL,
  CARN TINYINT(1) NOT NULL DEFAULT 0,
  VARO VARCHAR(1) NULL,
  ADUL VARCHAR(1) NULL,
  NCTO DATETIME NULL,
  SANC DATETIME NULL,
  EMAIL VARCHAR(255) NULL,
  USARE TINYINT(1) NOT NULL DEFAULT 0,
  foto VARCHAR(50) NULL,
  PRIMARY KEY (NUSO)
);

CREATE TABLE ADAPTACIONES (
  NULI DOUBLE NOT NULL,
  AUTO VARCHAR(255) NULL,
  TITU VARCHAR(255) NULL,
  PRIMARY KEY (NULI),
  CONSTRAINT FK_ADAPTACIONES_LIBROS FOREIGN KEY (NULI) REFERENCES LIBROS (NULI) ON DELETE CASCADE
);

CREATE TABLE CONTENIDO (
  NULI DOUBLE NOT NULL,
  CONTMEMO TEXT NULL,
  PRIMARY KEY (NULI),
  CONSTRAINT FK_CONTENIDO_LIBROS FOREIGN KEY (NULI) REFERENCES LIBROS (NULI) ON DELETE CASCADE
);

CREATE TABLE ALUMNOS (
  NULI DOUBLE NOT NULL,
  NUSO DOUBLE NOT NULL,
  CURS VARCHAR(255) NULL,
  FEDE DATETIME NULL,
  FEPE DATETIME NULL,
  PRIMARY KEY (NULI, NUSO),
  CONSTRAINT FK_ALUMNOS_LIBROS FOREIGN KEY (NULI) REFERENCES LIBROS (NULI) ON DELETE RESTRICT,
  CONSTRAINT FK_ALUMNOS_SOCIOS FOREIGN KEY (NUSO) REFERENCES SOCIOS (NUSO) ON DELETE RESTRICT
);

CREATE TABLE ARCHPRES (
  NULI DOUBLE NOT NULL,
  NUSO DOUBLE NOT NULL,
  CURS VARCHAR(255) NULL,
  FEDE DATETIME NULL,
  FEPE DATETIME NOT NULL,
  -- Not unique: loans are dated by day, and a document may go out and back twice in one day.
  KEY (NULI, NUSO, FEPE),
  CONSTRAINT FK_ARCHPRES_LIBROS FOREIGN KEY (NULI) REFERENCES LIBROS (NULI) ON DELETE CASCADE,
  CONSTRAINT FK_ARCHPRES_SOCIOS FOREIGN KEY (NUSO) REFERENCES SOCIOS (NUSO) ON DELETE CASCADE
);

CREATE TABLE ESTPREST (
  NULI DOUBLE NOT NULL,
  AUTO VARCHAR(255) NULL,
  AUT1 VARCHAR(255) NULL,
  TITU VARCHAR(255) NULL,
  TIT1 VARCHAR(255) NULL,
  CURS VARCHAR(255) NULL,
  APEL VARCHAR(255) NULL,
  SOLI DATETIME NULL,
  NOMB VARCHAR(255) NULL,
  NUSO DOUBLE NOT NULL,
  DIRE VARCHAR(255) NULL,
  CODI VARCHAR(255) NULL,
  VALO VARCHAR(255) NULL,
  PAR1 TEXT NULL,
  PAR2 TEXT NULL,
  USARE TINYINT(1) NOT NULL DEFAULT 0,
  PRIMARY KEY (NULI, NUSO),
  CONSTRAINT FK_ESTPREST_LIBROS FOREIGN KEY (NULI) REFERENCES LIBROS (NULI) ON DELETE CASCADE,
  CONSTRAINT FK_ESTPREST_SOCIOS FOREIGN KEY (NUSO) REFERENCES SOCIOS (NUSO) ON DELETE CASCADE
);

CREATE TABLE RESERVAS (
  NULI DOUBLE NOT NULL,
  NUSO DOUBLE NOT NULL,
  CURS VARCHAR(255) NULL,
  FEDE DATETIME NULL,
  PRIMARY KEY (NULI, NUSO)
);

CREATE TABLE REFERENC (
  NURE DOUBLE NOT NULL,
  REFE VARCHAR(255) NULL,
  PRIMARY KEY (NURE)
);

CREATE TABLE CL_REFE (
  NURE DOUBLE NOT NULL,
  NULI DOUBLE NOT NULL,
  PRIMARY KEY (NURE, NULI),
  CONSTRAINT FK_CL_REFE_REFERENC FOREIGN KEY (NURE) REFERENCES REFERENC (NURE) ON DELETE RESTRICT,
  CONSTRAINT FK_CL_REFE_LIBROS FOREIGN KEY (NULI) REFERENCES LIBROS (NULI) ON DELETE CASCADE
);

CREATE TABLE CALIDADMATERIAL (
  IDCAL INT NOT NULL,
  NOMB VARCHAR(255) NULL,
  TIPO SMALLINT NOT NULL,
  PRIMARY KEY (IDCAL)
);

CREATE TABLE CALIFICACION (
  NUCA SMALLINT NOT NULL,
  NOMB VARCHAR(255) NULL,
  IdCali INT NOT NULL,
  PRIMARY KEY (NUCA)
);

CREATE TABLE CATALAN (
  NUCO VARCHAR(50) NOT NULL,
  MATE VARCHAR(255) NOT NULL,
  PRIMARY KEY (NUCO, MATE)
);

CREATE TABLE CDU (
  NUCO VARCHAR(50) NOT NULL,
  MATE VARCHAR(255) NOT NULL,
  PRIMARY KEY (NUCO, MATE)
);

CREATE TABLE CURSOS (
  OCUP VARCHAR(255) NULL,
  SIN VARCHAR(1) NULL,
  NUCU INT NOT NULL,
  PRIMARY KEY (NUCU)
);

CREATE TABLE FORM (
  NUFO SMALLINT NOT NULL,
  NOMB VARCHAR(255) NULL,
  CORTO VARCHAR(4) NULL,
  PRIMARY KEY (NUFO)
);

CREATE TABLE FORMATOS (
  NUFO INT NOT NULL,
  NOMB VARCHAR(255) NULL,
  idForm INT NOT NULL,
  PRIMARY KEY (NUFO)
);

CREATE TABLE IDIOMAS (
  NUID INT NOT NULL,
  NOMB VARCHAR(255) NULL,
  idIdio INT NOT NULL,
  PRIMARY KEY (NUID)
);

CREATE TABLE MODELOS (
  resu VARCHAR(255) NULL,
  fech VARCHAR(255) NULL,
  firm VARCHAR(255) NULL,
  numo DOUBLE NOT NULL,
  TIPO VARCHAR(1) NULL,
  PAR1 TEXT NULL,
  PAR2 TEXT NULL,
  PRIMARY KEY (numo)
);

CREATE TABLE Menu (
  Idmenu INT NOT NULL,
  Padre INT NULL,
  Nombre VARCHAR(255) NULL,
  Alias VARCHAR(255) NULL,
  Nivel SMALLINT NOT NULL,
  Tipo VARCHAR(1) NULL,
  PRIMARY KEY (Idmenu),
  UNIQUE KEY UQ_Menu_Alias (`Alias`)
);

CREATE TABLE TIPOMODELOS (
  TIPO VARCHAR(1) NOT NULL,
  NOMB VARCHAR(255) NULL,
  PRIMARY KEY (TIPO)
);

CREATE TABLE conexionusuarios (
  idusuario INT NOT NULL,
  logdatetime BIGINT NOT NULL,
  nombremaquina VARCHAR(100) NOT NULL,
  idproceso INT NOT NULL,
  PRIMARY KEY (idusuario, nombremaquina, idproceso)
);

CREATE TABLE monedas (
  codmoneda VARCHAR(3) NOT NULL,
  descripcionmoneda VARCHAR(255) NULL,
  abreviatura VARCHAR(255) NULL,
  PRIMARY KEY (codmoneda)
);

CREATE TABLE parametros (
  id SMALLINT NOT NULL,
  clave VARCHAR(255) NULL,
  claveprestamo VARCHAR(1) NULL,
  claverenovacion VARCHAR(1) NULL,
  colegio VARCHAR(255) NULL,
  multa SMALLINT NULL,
  unidadmulta VARCHAR(255) NULL,
  codmonedamulta VARCHAR(255) NULL,
  servidorsmtp VARCHAR(255) NULL,
  bibliotecario VARCHAR(255) NULL,
  email VARCHAR(255) NULL,
  NUID INT NOT NULL,
  nrodiassocio SMALLINT NULL,
  ejemplaressocio SMALLINT NULL,
  edadminimasocio SMALLINT NULL,
  copiadeseguridad VARCHAR(255) NULL,
  centrousuario VARCHAR(255) NULL,
  tejueloscentro VARCHAR(255) NULL,
  tejueloscdu VARCHAR(255) NULL,
  tejuelosauto VARCHAR(255) NULL,
  tejuelostitu VARCHAR(255) NULL,
  tejuelosnuli VARCHAR(255) NULL,
  smtpPort SMALLINT NULL,
  claveEmail VARCHAR(255) NULL,
  rutaPortadas VARCHAR(255) NULL,
  rutaReportes VARCHAR(255) NULL,
  rutaSocios VARCHAR(255) NULL,
  claveregistro VARCHAR(255) NULL,
  usuarioregistro VARCHAR(255) NULL,
  empresa VARCHAR(255) NULL,
  PRIMARY KEY (id)
);

CREATE TABLE permisosusuario (
  Idusuario INT NOT NULL,
  Idmenu INT NOT NULL,
  permitir SMALLINT NULL,
  PRIMARY KEY (Idusuario, Idmenu)
);

CREATE TABLE usuario (
  idusuario INT NOT NULL,
  nombreusuario VARCHAR(50) NULL,
  claveusuario VARBINARY(20) NULL,
  emailusuario VARCHAR(255) NULL,
  codigoestatus VARCHAR(1) NULL,
  PRIMARY KEY (idusuario),
  UNIQUE KEY UQ_usuario_nombre (nombreusuario)
);
-- ---------------------------------------------------------------------------------------------
-- Vistas (16). Los nombres y tipos de columna son los de las clases de datos.
-- ---------------------------------------------------------------------------------------------

CREATE VIEW VLibros AS
SELECT NULI, AUTO, AUT1, TITU, TIT1, NUCO, VALO, EDIC, VOLU, CIUD, ANOP, PAGI, EDIT, ISBN, OBSE, SOLI,
       SIGL, NOTA, UBIC, LETI, AUT2, TORI, TRAD, TAMA, COLE, FORM, ADAP, PUBL, IDIO, FOTO, TIPO, GENE,
       FICH, CONS, DESI, IDCAL, FORM1
FROM LIBROS;

CREATE VIEW VLibrosPrestamos AS
SELECT L.NULI, L.AUTO, L.TITU,
       CASE WHEN EXISTS (SELECT 1 FROM ALUMNOS A WHERE A.NULI = L.NULI) THEN 'P' ELSE '' END AS Prestado
FROM LIBROS L;

CREATE VIEW VLibrosreservados AS
SELECT R.NULI, L.AUTO, L.TITU, R.FEDE AS fede, R.NUSO, S.APEL, S.NOMB
FROM RESERVAS R
JOIN LIBROS L ON L.NULI = R.NULI
JOIN SOCIOS S ON S.NUSO = R.NUSO;

CREATE VIEW VRESERVAS AS
SELECT R.NULI, R.FEDE AS SOLI, R.NUSO, L.TITU, S.APEL, S.NOMB
FROM RESERVAS R
JOIN LIBROS L ON L.NULI = R.NULI
JOIN SOCIOS S ON S.NUSO = R.NUSO;

CREATE VIEW VSocios AS
SELECT NUSO AS No_Socio, NOMB AS Nombre, APEL AS Apellidos
FROM SOCIOS;

CREATE VIEW VTodosSocios AS
SELECT NUSO, APEL, NOMB, ALTA, BAJA, DIRE, TELE, CODI, OBSE, CARN, VARO, ADUL, NCTO, SANC, EMAIL, USARE,
       foto AS FOTO
FROM SOCIOS;

CREATE VIEW VALUMNOS AS
SELECT NULI, NUSO, CURS, FEDE, FEPE
FROM ALUMNOS;

CREATE VIEW vprestamosalumnos AS
SELECT A.NULI, A.NUSO, A.CURS, A.FEDE, L.TITU, S.APEL, S.NOMB, L.AUTO, A.FEPE
FROM ALUMNOS A
JOIN LIBROS L ON L.NULI = A.NULI
JOIN SOCIOS S ON S.NUSO = A.NUSO;

CREATE VIEW Vtodosprestamos AS
SELECT A.NULI, L.TIPO, L.TITU, A.CURS, A.FEDE, A.FEPE, A.NUSO, CONCAT(S.APEL, ', ', S.NOMB) AS nombre,
       S.VARO, S.ADUL, S.NCTO, L.NUCO, 'P' AS estatus
FROM ALUMNOS A
JOIN LIBROS L ON L.NULI = A.NULI
JOIN SOCIOS S ON S.NUSO = A.NUSO
UNION ALL
SELECT H.NULI, L.TIPO, L.TITU, H.CURS, H.FEDE, H.FEPE, H.NUSO, CONCAT(S.APEL, ', ', S.NOMB) AS nombre,
       S.VARO, S.ADUL, S.NCTO, L.NUCO, 'D' AS estatus
FROM ARCHPRES H
JOIN LIBROS L ON L.NULI = H.NULI
JOIN SOCIOS S ON S.NUSO = H.NUSO;

CREATE VIEW VCONTENIDO AS
SELECT NULI, CONTMEMO
FROM CONTENIDO;

CREATE VIEW vlibrosreferenc AS
SELECT C.NULI AS nuli, C.NURE, R.REFE
FROM CL_REFE C
JOIN REFERENC R ON R.NURE = C.NURE;

CREATE VIEW vcl_ref AS
SELECT NURE, NULI
FROM CL_REFE;

CREATE VIEW VGenecine AS
SELECT NUGE, NOMB, TIPO, IdGene
FROM GENECINE;

CREATE VIEW VTIPOFORMGENE AS
SELECT T.TIPO, M.NOMB AS NOMBTIPO, T.NUFO, F.NOMB AS NOMBFORM, T.NUGE, G.NOMB
FROM TIPOFORMGENE T
JOIN TIPOMATERIAL M ON M.TIPO = T.TIPO
LEFT JOIN FORM F ON F.NUFO = T.NUFO
JOIN GENECINE G ON G.NUGE = T.NUGE;

CREATE VIEW vtipoform AS
SELECT DISTINCT T.TIPO AS tipo, T.NUFO, F.NOMB AS nomb
FROM TIPOFORMGENE T
JOIN FORM F ON F.NUFO = T.NUFO;

CREATE VIEW Vmodelos AS
SELECT M.numo, M.resu, T.NOMB AS nomb
FROM MODELOS M
LEFT JOIN TIPOMODELOS T ON T.TIPO = M.TIPO;

-- ---------------------------------------------------------------------------------------------
-- Datos iniciales: lo que el programa necesita para arrancar y para abrir sus pantallas, y unos
-- pocos documentos y socios de muestra (dentro de los límites de la copia de evaluación).
-- Usuario del programa: admin, clave admin (claveusuario = SHA-1 de los bytes ASCII de la clave).
-- ---------------------------------------------------------------------------------------------

INSERT INTO IDIOMAS (NUID, NOMB, idIdio) VALUES
(1,'Español',1),(2,'Inglés',2),(3,'Francés',3),(4,'Catalán',4);

INSERT INTO monedas (codmoneda, descripcionmoneda, abreviatura) VALUES
('EUR','Euro','€'),('USD','Dólar estadounidense','$');

INSERT INTO parametros (id, clave, claveprestamo, claverenovacion, colegio, multa, unidadmulta, codmonedamulta,
  servidorsmtp, bibliotecario, email, NUID, nrodiassocio, ejemplaressocio, edadminimasocio, copiadeseguridad,
  centrousuario, tejueloscentro, tejueloscdu, tejuelosauto, tejuelostitu, tejuelosnuli, smtpPort, claveEmail,
  rutaPortadas, rutaReportes, rutaSocios, claveregistro, usuarioregistro, empresa) VALUES
(1,'admin','N','N','Colegio de Prueba',0,'Dia','EUR',
 '127.0.0.1','Bibliotecario','biblioteca@localhost',1,15,3,14,NULL,
 'NO REGISTRADO','S','S','S','S','S',2525,NULL,
 NULL,NULL,NULL,NULL,NULL,NULL);

INSERT INTO usuario (idusuario, nombreusuario, claveusuario, emailusuario, codigoestatus) VALUES
(1,'admin',UNHEX(SHA1('admin')),'admin@localhost','A');

INSERT INTO TIPOMATERIAL (TIPO, NOMB, DIASPRESTAMO) VALUES
(0,'Libros',15),(1,'CD-ROM',15),(2,'Cine',7),(3,'Música',7),(4,'Fotografía',7),(5,'Multimedia',7);

INSERT INTO FORM (NUFO, NOMB, CORTO) VALUES
(1,'Literatura','L'),(2,'Publicaciones periódicas','PP'),(3,'Otros','OT'),(4,'Música clásica','MC'),
(5,'Música moderna','MP'),(6,'Diapositivas','DP'),(7,'Carteles','CA'),(8,'Negativos','NE');

INSERT INTO FORMATOS (NUFO, NOMB, idForm) VALUES
(0,'LP',0),(1,'DVD',1),(2,'CD',2),(3,'Casete',3);

INSERT INTO GENECINE (NUGE, NOMB, TIPO, IdGene) VALUES
(1,'Aventuras',1,1),(2,'Comedia',1,2),(3,'Drama',1,3),
(4,'Novela',2,4),(5,'Poesía',2,5),(6,'Teatro',2,6),(7,'Ensayo',2,7),
(8,'Clásica',3,8),(9,'Pop',3,9),(10,'Rock',3,10),
(11,'Diaria',4,11),(12,'Semanal',4,12),(13,'Mensual',4,13),
(14,'Paisaje',NULL,14),(15,'Retrato',NULL,15);

INSERT INTO TIPOFORMGENE (TIPO, NUFO, NUGE) VALUES
(0,1,4),(0,1,5),(0,1,6),(0,1,7),
(0,2,11),(0,2,12),(0,2,13),
(0,3,7),
(2,0,1),(2,0,2),(2,0,3),
(3,4,8),(3,5,9),(3,5,10),
(4,6,14),(4,6,15),(4,7,14),(4,8,15);

INSERT INTO CALIFICACION (NUCA, NOMB, IdCali) VALUES
(1,'Todos los públicos',1),(2,'Infantil',2),(3,'Juvenil',3),(4,'Adultos',4);

INSERT INTO CALIDADMATERIAL (IDCAL, NOMB, TIPO) VALUES
(1,'Color',2),(2,'Blanco y negro',2),(3,'Estéreo',3),(4,'Mono',3);

INSERT INTO TIPOMODELOS (TIPO, NOMB) VALUES
('C','CIRCULAR'),('D','CARTA');

INSERT INTO MODELOS (resu, fech, firm, numo, TIPO, PAR1, PAR2) VALUES
('Reclamación de préstamo vencido','','El bibliotecario',1,'D',
 'Le recordamos que el plazo de devolución del documento que figura abajo ha vencido.',
 'Le rogamos que lo devuelva a la biblioteca a la mayor brevedad.');

INSERT INTO CURSOS (OCUP, SIN, NUCU) VALUES
('1º ESO','S',1),('2º ESO','S',2),('Profesores','N',3);

INSERT INTO CDU (NUCO, MATE) VALUES
('0','Generalidades'),('1','Filosofía. Psicología'),('2','Religión. Teología'),('3','Ciencias sociales'),
('5','Matemáticas. Ciencias naturales'),('6','Ciencias aplicadas. Tecnología'),('7','Bellas artes. Juegos. Deportes'),
('8','Lingüística. Literatura'),('821.134.2','Literatura española'),('9','Geografía. Biografías. Historia');

INSERT INTO LIBROS (NULI, AUTO, TITU, TIT1, NUCO, VALO, EDIT, CIUD, ANOP, PAGI, ISBN, SOLI, SIGL, LETI, UBIC,
  FORM, PUBL, IDIO, TIPO, GENE, FICH, CONS, DESI, IDCAL, FORM1) VALUES
(1,'CERVANTES SAAVEDRA, MIGUEL DE','EL INGENIOSO HIDALGO DON QUIJOTE DE LA MANCHA',NULL,'821.134.2','5','Castalia','Madrid','2004','1200','8497403572','2024-01-10','N','CER','Estante 1',1,1,1,0,4,0,0,0,NULL,NULL),
(2,'CERVANTES SAAVEDRA, MIGUEL DE','NOVELAS EJEMPLARES',NULL,'821.134.2','4','Cátedra','Madrid','2001','520','8437607159','2024-01-10','N','CER','Estante 1',1,3,1,0,4,0,0,0,NULL,NULL),
(3,'GARCIA LORCA, FEDERICO','LA CASA DE BERNARDA ALBA',NULL,'821.134.2','4','Cátedra','Madrid','1998','200','8437606284','2024-02-05','T','GAR','Estante 2',1,3,1,0,6,0,0,0,NULL,NULL),
(4,'STEVENSON, ROBERT LOUIS','LA ISLA DEL TESORO',NULL,'8','3','Anaya','Madrid','2010','280','8466793215','2024-02-05','N','STE','Estante 2',1,2,1,0,4,0,0,0,NULL,NULL),
(5,'PEREZ GALDOS, BENITO','MARIANELA',NULL,'821.134.2','3','Alianza','Madrid','2008','240','8420661204','2024-03-01','N','PER','Estante 1',1,3,1,0,4,0,0,0,NULL,NULL),
(6,'BENIGNI, ROBERTO','LA VIDA ES BELLA',NULL,'7','5','Miramax','Roma','1997',NULL,NULL,'2024-03-01','C','BEN','Videoteca',NULL,1,1,2,3,0,0,0,1,1),
(7,'VIVALDI, ANTONIO','LAS CUATRO ESTACIONES',NULL,'7','4','Deutsche Grammophon','Hamburgo','1990',NULL,NULL,'2024-03-01','M','VIV','Fonoteca',4,1,1,3,8,0,0,0,3,2);

INSERT INTO CONTENIDO (NULI, CONTMEMO) VALUES
(1,'Las aventuras de un hidalgo manchego que, enloquecido por los libros de caballerías, sale a los caminos con su escudero Sancho Panza.'),
(4,'Jim Hawkins encuentra el mapa de un tesoro escondido por el pirata Flint.');

INSERT INTO REFERENC (NURE, REFE) VALUES
(1,'Aventuras'),(2,'Novela española'),(3,'Piratas');

INSERT INTO CL_REFE (NURE, NULI) VALUES
(1,1),(2,1),(2,2),(2,5),(1,4),(3,4);

INSERT INTO SOCIOS (NUSO, APEL, NOMB, ALTA, BAJA, DIRE, TELE, CODI, OBSE, CARN, VARO, ADUL, NCTO, SANC, EMAIL, USARE, foto) VALUES
(1,'GARCIA LOPEZ','ANA','2024-01-08','2030-12-31','Calle Mayor 1','600000001','28001',NULL,0,'N','N','2012-05-03',NULL,'ana@localhost',1,NULL),
(2,'PEREZ RUIZ','LUIS','2024-01-08','2030-12-31','Calle Real 2','600000002','28002',NULL,0,'S','S','1980-09-14',NULL,'luis@localhost',0,NULL),
(3,'MARTIN SANZ','ELENA','2023-01-09','2024-01-09','Plaza Nueva 3','600000003','28003',NULL,0,'N','S','1975-11-20',NULL,NULL,0,NULL);

INSERT INTO ALUMNOS (NULI, NUSO, CURS, FEDE, FEPE) VALUES
(4,1,'1º ESO A D','2024-03-20','2024-03-05');

INSERT INTO ARCHPRES (NULI, NUSO, CURS, FEDE, FEPE) VALUES
(1,2,'Profesores','2024-02-20','2024-02-06'),
(5,1,'1º ESO A D','2024-03-15','2024-03-04');

INSERT INTO RESERVAS (NULI, NUSO, CURS, FEDE) VALUES
(4,2,'Profesores','2024-03-10');

INSERT INTO Menu (Idmenu, Padre, Nombre, Alias, Nivel, Tipo) VALUES
(1,0,'Gestión','Gestion',1,'M'),
(2,1,'Consultar Ficheros','Consultar Ficheros',2,'M'),
(3,1,'Buscar en el catalogo','Buscar Catalogo',2,'M'),
(4,1,'Devolver Préstamos','Devolver Prestamo',2,'M'),
(5,1,'Renovar Préstamos','Renovar Prestamo',2,'M'),
(6,1,'Proceso Rápido','Proceso Rapido',2,'M'),
(7,1,'Salir','Salir',2,'M'),
(8,0,'Listados','Listados',1,'M'),
(9,8,'Préstamos por Aula','Prestamos por Aula',2,'M'),
(10,8,'Préstamos por Fecha','Prestamos por Fecha',2,'M'),
(11,8,'Libro de Registro','Registro de Libro',2,'M'),
(12,8,'Catálogo','Catalogo',2,'M'),
(13,8,'Prestamos a un Socio','Prestamos un Socio',2,'M'),
(14,8,'Incorporaciones','Incorporaciones',2,'M'),
(15,8,'Reservas','Reservas',2,'M'),
(16,8,'Desiderata','Desiderata',2,'M'),
(17,8,'Listado de la CDU','Listado CDU',2,'M'),
(18,17,'CDU','Imprimir por CDU',3,'M'),
(19,17,'Materia','Imprimir CDU por Materia',3,'M'),
(20,8,'Socios','Socios',2,'M'),
(21,20,'Alfabético','Socios alfabetico',3,'M'),
(22,20,'Con préstamos','Socios con prestamo',3,'M'),
(23,20,'Renovar Cuota','Socios por renovar cuota',3,'M'),
(24,20,'Cumpleaños del Mes','Cumpleaños del mes',3,'M'),
(25,0,'Mantenimiento','Mantenimiento',1,'M'),
(26,25,'Catalogar','Catalogar',2,'M'),
(27,25,'Modificar Catálogo','Modificar Catalogo',2,'M'),
(28,25,'Maestro de Referencias','Referencias',2,'M'),
(29,25,'Cursos','Cursos',2,'M'),
(30,25,'Géneros Cinematográficos','GenerosCinematograficos',2,'M'),
(31,25,'Géneros Literarios','Generos Literarios',2,'M'),
(32,25,'Géneros Musicales','Generos Musicales',2,'M'),
(33,25,'Formátos Gráficos','Formatos Graficos',2,'M'),
(34,25,'Idiomas','Idiomas',2,'M'),
(35,25,'Publicaciones Periódicas','Publicaciones Periodicas',2,'M'),
(36,25,'Personas Adecuadas','Personas adecuadas',2,'M'),
(37,25,'Alta de Socios','Alta de Socio',2,'M'),
(38,25,'Modificación datos a Socios','Modificar Socio',2,'M'),
(39,25,'CDU','CDU',2,'M'),
(40,25,'Imprimir Fichas y Tejuelos','Imprimir Fichas y tejuelos',2,'M'),
(41,40,'Marcar y Desmarcar','Marcar Desmarcar',3,'M'),
(42,40,'Imprimir Fichas','Imprimir Fichas',3,'M'),
(43,40,'Imprimir Tejuelos','Imprimir Tejuelos',3,'M'),
(44,40,'Imprimir Carnets','Imprimir carnets',3,'M'),
(45,40,'Imprimir Código de Barras','Imprimir Código de Barras',3,'M'),
(46,40,'Información','Informacion',3,'M'),
(47,40,'Visualizar marcados','Visualizar marcados',3,'M'),
(48,0,'Estadísticas','Estadisticas',1,'M'),
(49,48,'Más prestados','Mas prestados',2,'M'),
(50,48,'Socios con más préstamos','Socios con mas prestamos',2,'M'),
(51,48,'Clase con más préstamos','Clase con mas prestamos',2,'M'),
(52,48,'Estadística Anual','Estadistica anual',2,'M'),
(53,48,'Estadística Mensual','Estadistica mensual',2,'M'),
(54,48,'Histórico de un Socio','Historico un socio',2,'M'),
(55,48,'Histórico de un Documento','Historico de un documento',2,'M'),
(56,0,'Reclamaciones','Reclamaciones',1,'M'),
(57,56,'Añadir Modelos','Añadir modelos',2,'M'),
(58,56,'Modificar Modelos','Modificar modelos',2,'M'),
(59,56,'Un Socio','Un socio',2,'M'),
(60,56,'Todos los Socios','Todos los Socios',2,'M'),
(61,56,'Un Curso','Un curso',2,'M'),
(62,56,'Todos los Cursos','Todos los Cursos',2,'M'),
(63,0,'Herramientas','Herramientas',1,'M'),
(64,63,'Barra de Botones','Barra de Botones',2,'M'),
(65,63,'Seleccionar Impresora','Seleccionar Impresora',2,'M'),
(66,63,'Respaldar Base de Datos','Respaldar Base de Datos',2,'M'),
(67,63,'Eliminar Conexiones Huerfanas','Reparar Catalogo',2,'M'),
(68,63,'Parámetros de GBWin','Parametros GBWin',2,'M'),
(69,63,'Nuevo Usuario','Nuevo usuario',2,'M'),
(70,63,'Modificar Usuarios','Modificar Usuarios',2,'M'),
(71,63,'Email a todos los Socios','Email a todos los Socios',2,'M'),
(72,63,'Parámetros de Conexion','Parametros de conexion',2,'M'),
(73,63,'Instalación de Fuentes','Instalacion de fuentes',2,'M'),
(74,0,'Ayuda','Ayuda',1,'M'),
(75,74,'Contenido','Contenido',2,'M'),
(76,74,'GBWin en la Web','GBWin en la Web',2,'M'),
(77,74,'Acerca de FendeTec','Acerca de GBWin',2,'M'),
(78,74,'Información de la Biblioteca','Información de la Biblioteca',2,'M');

INSERT INTO permisosusuario (Idusuario, Idmenu, permitir) SELECT 1, Idmenu, 1 FROM Menu;

-- ---------------------------------------------------------------------------------------------
-- Procedimientos almacenados
-- ---------------------------------------------------------------------------------------------
-- Stored procedures behind the function imports of syverexEntities (MariaDB 10.11).
-- Parameter names are those the function imports
-- send. Result columns carry the names and types of the *_Result classes: EF does not widen types,
-- so where they are counts or computed values the rows go through a temporary table with exactly
-- typed columns; elsewhere the table columns are selected as they are.
-- Inside a routine a parameter hides a column of the same name (NURE, NULI, NUCO, MATE, numo), so
-- every column is written with its table alias.
SET NAMES utf8mb4;

DELIMITER $$

-- Range condition of the catalogue listings ("empezar con / terminar con", FormaCatalogo and
-- FormaMarcarDesmarcar) on the LIBROS column campo (a COLU of DALCAMPOSSELECCION) of alias L:
-- text from @rango_desde up to every value that starts with @rango_hasta; NULI, IDIO and PUBL by
-- number (@rango_ndesde, @rango_nhasta); REFE through the document's references. An empty bound
-- is no bound.
DROP FUNCTION IF EXISTS condicionrango$$
CREATE FUNCTION condicionrango(campo VARCHAR(10)) RETURNS TEXT DETERMINISTIC
RETURN CASE
    WHEN campo IN ('NULI', 'IDIO', 'PUBL') THEN
        CONCAT('(@rango_ndesde IS NULL OR L.', campo, ' >= @rango_ndesde) AND (@rango_nhasta IS NULL OR L.', campo, ' <= @rango_nhasta)')
    WHEN campo = 'REFE' THEN
        'EXISTS (SELECT 1 FROM CL_REFE c JOIN REFERENC r ON r.NURE = c.NURE WHERE c.NULI = L.NULI AND (@rango_desde = '''' OR r.REFE >= @rango_desde) AND (@rango_hasta = '''' OR LEFT(r.REFE, CHAR_LENGTH(@rango_hasta)) <= @rango_hasta))'
    ELSE
        CONCAT('(@rango_desde = '''' OR L.', campo, ' >= @rango_desde) AND (@rango_hasta = '''' OR LEFT(L.', campo, ', CHAR_LENGTH(@rango_hasta)) <= @rango_hasta)')
END$$

-- Sets the bounds condicionrango reads.
DROP PROCEDURE IF EXISTS fijarrango$$
CREATE PROCEDURE fijarrango(desde VARCHAR(255), hasta VARCHAR(255))
BEGIN
    SET @rango_desde = COALESCE(desde, ''), @rango_hasta = COALESCE(hasta, '');
    SET @rango_ndesde = IF(TRIM(desde) REGEXP '^[0-9]+$', CAST(TRIM(desde) AS DOUBLE), NULL);
    SET @rango_nhasta = IF(TRIM(hasta) REGEXP '^[0-9]+$', CAST(TRIM(hasta) AS DOUBLE), NULL);
END$$

-- 1. Most lent (Estadísticas: Más prestados, Socios con más préstamos, Clase con más préstamos):
-- loans made (FEPE) on the days from fechadesde to fechahasta, current and returned, per group.
-- tiporeporte: 'librosmaspretados' per document, 'sociosmasprestados' per member (NULI and TITU
-- also carry the member's number and name, as LMLEIDOS.rpt lays out both lists alike),
-- 'clasemaspretados' per course (CURS). PAR1 = loans of the group, PAR2 = loans of the period.
-- ordenamiento is not used (the caller sends NULL); rows come most lent first.
DROP PROCEDURE IF EXISTS splistaprestamos$$
CREATE PROCEDURE splistaprestamos(fechadesde DATETIME, fechahasta DATETIME, tiporeporte VARCHAR(30), ordenamiento VARCHAR(50))
BEGIN
    DECLARE total INT;
    DROP TEMPORARY TABLE IF EXISTS tmp_prestamos;
    CREATE TEMPORARY TABLE tmp_prestamos AS
        SELECT a.NULI, a.NUSO, a.CURS, a.FEPE FROM ALUMNOS a
        UNION ALL
        SELECT h.NULI, h.NUSO, h.CURS, h.FEPE FROM ARCHPRES h;
    DELETE FROM tmp_prestamos
        WHERE FEPE IS NULL OR FEPE < COALESCE(DATE(fechadesde), '1000-01-01')
           OR FEPE >= COALESCE(DATE(fechahasta) + INTERVAL 1 DAY, '9999-12-31');
    SELECT COUNT(*) INTO total FROM tmp_prestamos;

    DROP TEMPORARY TABLE IF EXISTS tmp_splistaprestamos;
    CREATE TEMPORARY TABLE tmp_splistaprestamos (
        NULI DOUBLE NOT NULL, AUTO VARCHAR(255), AUT1 VARCHAR(255), TITU VARCHAR(520), TIT1 VARCHAR(255),
        CURS VARCHAR(255), APEL VARCHAR(255), SOLI DATETIME, NOMB VARCHAR(255), NUSO DOUBLE NOT NULL,
        DIRE VARCHAR(255), CODI VARCHAR(255), VALO VARCHAR(255), PAR1 INT, PAR2 INT, USARE TINYINT(1) NOT NULL);
    IF tiporeporte = 'librosmaspretados' THEN
        INSERT INTO tmp_splistaprestamos (NULI, AUTO, AUT1, TITU, TIT1, VALO, SOLI, NUSO, PAR1, PAR2, USARE)
            SELECT p.NULI, l.AUTO, l.AUT1, l.TITU, l.TIT1, l.VALO, MAX(p.FEPE), 0, COUNT(*), total, 0
            FROM tmp_prestamos p LEFT JOIN LIBROS l ON l.NULI = p.NULI
            GROUP BY p.NULI, l.AUTO, l.AUT1, l.TITU, l.TIT1, l.VALO;
    ELSEIF tiporeporte = 'sociosmasprestados' THEN
        INSERT INTO tmp_splistaprestamos (NULI, TITU, APEL, NOMB, DIRE, CODI, SOLI, NUSO, PAR1, PAR2, USARE)
            SELECT p.NUSO, CONCAT_WS(', ', s.APEL, s.NOMB), s.APEL, s.NOMB, s.DIRE, s.CODI, MAX(p.FEPE), p.NUSO,
                   COUNT(*), total, COALESCE(s.USARE, 0)
            FROM tmp_prestamos p LEFT JOIN SOCIOS s ON s.NUSO = p.NUSO
            GROUP BY p.NUSO, s.APEL, s.NOMB, s.DIRE, s.CODI, s.USARE;
    ELSEIF tiporeporte = 'clasemaspretados' THEN
        INSERT INTO tmp_splistaprestamos (NULI, CURS, SOLI, NUSO, PAR1, PAR2, USARE)
            SELECT 0, p.CURS, MAX(p.FEPE), 0, COUNT(*), total, 0
            FROM tmp_prestamos p
            GROUP BY p.CURS;
    END IF;
    SELECT * FROM tmp_splistaprestamos ORDER BY PAR1 DESC, TITU, CURS;
    DROP TEMPORARY TABLE tmp_splistaprestamos;
    DROP TEMPORARY TABLE tmp_prestamos;
END$$

-- Loan statistics (E_ANUAL2.rpt, E_MENSO.rpt, E_MENLI.rpt) for the loans made (FEPE) from desde
-- to the day before hasta, current and returned, one row per month (pordia = 0) or per day
-- (pordia = 1) in tmp_estadistica. Per material type: LIBR 0 (or none), CINE 2, MUSI 3, FOTO 4,
-- MULT 1 and 5. Per borrower: HOMB/MUJE adults, NINO/NINA children (SOCIOS.ADUL 'S'/'N', else
-- younger than parametros.edadminimasocio, default 14, on the loan day; VARO 'S' is male); ASOC
-- the members who borrowed. Per CDU subject (first character of NUCO, as the colours of
-- rutinasComunes.colorCDU): CIEN 5-6, HUMA 0-4, 7 and 9, LITE 8, T, N and P, OTRO the rest.
-- With no loan at all in the period the table is left empty.
DROP PROCEDURE IF EXISTS llenarestadistica$$
CREATE PROCEDURE llenarestadistica(desde DATE, hasta DATE, pordia TINYINT)
BEGIN
    DECLARE edad INT;
    DECLARE i INT DEFAULT 1;
    DECLARE n INT;
    SELECT COALESCE(MAX(edadminimasocio), 14) INTO edad FROM parametros;
    SET n = IF(pordia, DATEDIFF(hasta, desde), 12);

    DROP TEMPORARY TABLE IF EXISTS tmp_estadistica;
    CREATE TEMPORARY TABLE tmp_estadistica (
        MES SMALLINT NOT NULL, NMES VARCHAR(20),
        LIBR INT NOT NULL DEFAULT 0, CINE INT NOT NULL DEFAULT 0, MUSI INT NOT NULL DEFAULT 0,
        FOTO INT NOT NULL DEFAULT 0, MULT INT NOT NULL DEFAULT 0, HOMB INT NOT NULL DEFAULT 0,
        MUJE INT NOT NULL DEFAULT 0, ASOC INT NOT NULL DEFAULT 0, NINO INT NOT NULL DEFAULT 0,
        NINA INT NOT NULL DEFAULT 0, CIEN INT NOT NULL DEFAULT 0, HUMA INT NOT NULL DEFAULT 0,
        LITE INT NOT NULL DEFAULT 0, OTRO INT NOT NULL DEFAULT 0);
    WHILE i <= n DO
        INSERT INTO tmp_estadistica (MES, NMES) VALUES (i, IF(pordia, CAST(i AS CHAR),
            ELT(i, 'Enero', 'Febrero', 'Marzo', 'Abril', 'Mayo', 'Junio', 'Julio', 'Agosto',
                   'Septiembre', 'Octubre', 'Noviembre', 'Diciembre')));
        SET i = i + 1;
    END WHILE;

    UPDATE tmp_estadistica t JOIN (
        SELECT IF(pordia, DAY(p.FEPE), MONTH(p.FEPE)) AS periodo,
               SUM(p.tipo = 0) AS LIBR, SUM(p.tipo = 2) AS CINE, SUM(p.tipo = 3) AS MUSI,
               SUM(p.tipo = 4) AS FOTO, SUM(p.tipo IN (1, 5)) AS MULT,
               SUM(p.nino = 0 AND p.varon) AS HOMB, SUM(p.nino = 0 AND NOT p.varon) AS MUJE,
               COUNT(DISTINCT p.NUSO) AS ASOC,
               SUM(p.nino = 1 AND p.varon) AS NINO, SUM(p.nino = 1 AND NOT p.varon) AS NINA,
               SUM(p.cdu IN ('5', '6')) AS CIEN, SUM(p.cdu IN ('0', '1', '2', '3', '4', '7', '9')) AS HUMA,
               SUM(p.cdu IN ('8', 'T', 'N', 'P')) AS LITE,
               SUM(p.cdu NOT IN ('0', '1', '2', '3', '4', '5', '6', '7', '8', '9', 'T', 'N', 'P')) AS OTRO
        FROM (SELECT x.NUSO, x.FEPE, COALESCE(l.TIPO, 0) AS tipo, COALESCE(LEFT(TRIM(l.NUCO), 1), '') AS cdu,
                     COALESCE(s.VARO = 'S', 0) AS varon,
                     CASE WHEN s.ADUL = 'S' THEN 0 WHEN s.ADUL = 'N' THEN 1
                          WHEN TIMESTAMPDIFF(YEAR, s.NCTO, x.FEPE) < edad THEN 1 ELSE 0 END AS nino
              FROM (SELECT a.NULI, a.NUSO, a.FEPE FROM ALUMNOS a
                    UNION ALL
                    SELECT h.NULI, h.NUSO, h.FEPE FROM ARCHPRES h) x
              LEFT JOIN LIBROS l ON l.NULI = x.NULI
              LEFT JOIN SOCIOS s ON s.NUSO = x.NUSO
              WHERE x.FEPE >= desde AND x.FEPE < hasta) p
        GROUP BY periodo) c ON c.periodo = t.MES
    SET t.LIBR = c.LIBR, t.CINE = c.CINE, t.MUSI = c.MUSI, t.FOTO = c.FOTO, t.MULT = c.MULT,
        t.HOMB = c.HOMB, t.MUJE = c.MUJE, t.ASOC = c.ASOC, t.NINO = c.NINO, t.NINA = c.NINA,
        t.CIEN = c.CIEN, t.HUMA = c.HUMA, t.LITE = c.LITE, t.OTRO = c.OTRO;

    IF NOT EXISTS (SELECT 1 FROM tmp_estadistica WHERE LIBR + CINE + MUSI + FOTO + MULT > 0) THEN
        DELETE FROM tmp_estadistica;
    END IF;
END$$

-- 2. Annual statistics: one row per month of the year año (e.g. '2024'); MES 1-12, NMES its name.
DROP PROCEDURE IF EXISTS spestadisticaanual$$
CREATE PROCEDURE spestadisticaanual(año VARCHAR(4))
BEGIN
    DECLARE desde DATE DEFAULT MAKEDATE(CAST(año AS UNSIGNED), 1);
    CALL llenarestadistica(desde, desde + INTERVAL 1 YEAR, 0);
    SELECT * FROM tmp_estadistica ORDER BY MES;
    DROP TEMPORARY TABLE tmp_estadistica;
END$$

-- 3. Monthly statistics: one row per day of month mes (1-12) of year año; MES is the day.
DROP PROCEDURE IF EXISTS spestadisticamensual$$
CREATE PROCEDURE spestadisticamensual(mes VARCHAR(2), año VARCHAR(4))
BEGIN
    DECLARE desde DATE DEFAULT MAKEDATE(CAST(año AS UNSIGNED), 1) + INTERVAL (CAST(mes AS UNSIGNED) - 1) MONTH;
    CALL llenarestadistica(desde, desde + INTERVAL 1 MONTH, 1);
    SELECT * FROM tmp_estadistica ORDER BY MES;
    DROP TEMPORARY TABLE tmp_estadistica;
END$$

-- 4/5. Loan history (imports sphistoricoprestamos and sphistoricoprestamos1; hissocio.rpt,
-- hislibro.rpt): every loan, returned and current, of one member (tiporeporte 'S', nroregistro =
-- NUSO) or of one document (tiporeporte 'L', nroregistro = NULI), oldest first. SOLI = loan date;
-- PAR1 = return date as dd/mm/yyyy (NULL while on loan); PAR2 = days lent (to today while on loan).
DROP PROCEDURE IF EXISTS sphistoricoprestamos$$
CREATE PROCEDURE sphistoricoprestamos(nroregistro INT, tiporeporte VARCHAR(30))
BEGIN
    DROP TEMPORARY TABLE IF EXISTS tmp_historico;
    CREATE TEMPORARY TABLE tmp_historico (
        NULI DOUBLE NOT NULL, AUTO VARCHAR(255), AUT1 VARCHAR(255), TITU VARCHAR(255), TIT1 VARCHAR(255),
        CURS VARCHAR(255), APEL VARCHAR(255), SOLI DATETIME, NOMB VARCHAR(255), NUSO DOUBLE NOT NULL,
        DIRE VARCHAR(255), CODI VARCHAR(255), VALO VARCHAR(255), PAR1 VARCHAR(10), PAR2 INT, USARE TINYINT(1) NOT NULL);
    INSERT INTO tmp_historico
        SELECT x.NULI, l.AUTO, l.AUT1, l.TITU, l.TIT1, x.CURS, s.APEL, x.FEPE, s.NOMB, x.NUSO, s.DIRE, s.CODI,
               l.VALO, DATE_FORMAT(x.devuelto, '%d/%m/%Y'), DATEDIFF(COALESCE(x.devuelto, NOW()), x.FEPE),
               COALESCE(s.USARE, 0)
        FROM (SELECT h.NULI, h.NUSO, h.CURS, h.FEPE, h.FEDE AS devuelto FROM ARCHPRES h
              UNION ALL
              SELECT a.NULI, a.NUSO, a.CURS, a.FEPE, NULL FROM ALUMNOS a) x
        LEFT JOIN LIBROS l ON l.NULI = x.NULI
        LEFT JOIN SOCIOS s ON s.NUSO = x.NUSO
        WHERE (tiporeporte = 'S' AND x.NUSO = nroregistro) OR (tiporeporte = 'L' AND x.NULI = nroregistro);
    SELECT * FROM tmp_historico ORDER BY SOLI, NULI, NUSO;
    DROP TEMPORARY TABLE tmp_historico;
END$$

-- 6. CDU list: by subject when ordenamiento is 4 (rutinasComunes.ordenamiento.Materia), else by code.
DROP PROCEDURE IF EXISTS splistarcdu$$
CREATE PROCEDURE splistarcdu(ordenamiento SMALLINT)
BEGIN
    SELECT c.NUCO, c.MATE AS mate FROM CDU c
    ORDER BY IF(ordenamiento = 4, c.MATE, c.NUCO), c.NUCO;
END$$

-- 7-9. Member lists, by surname: from sociodesde up to every surname that starts with sociohasta
-- (an empty bound is no bound). tiporeporte is not used.
-- 7. All members in the range (fechatope is not used).
DROP PROCEDURE IF EXISTS splistaalfabeticasocios$$
CREATE PROCEDURE splistaalfabeticasocios(sociodesde VARCHAR(255), sociohasta VARCHAR(255), tiporeporte VARCHAR(30), fechatope DATETIME)
BEGIN
    SELECT s.NUSO, s.APEL, s.NOMB, s.ALTA, s.BAJA, s.DIRE, s.TELE, s.CODI, s.OBSE, s.CARN, s.VARO, s.ADUL,
           s.NCTO, s.SANC, s.EMAIL, s.USARE, s.foto AS FOTO
    FROM SOCIOS s
    WHERE (COALESCE(sociodesde, '') = '' OR s.APEL >= sociodesde)
      AND (COALESCE(sociohasta, '') = '' OR LEFT(s.APEL, CHAR_LENGTH(sociohasta)) <= sociohasta)
    ORDER BY s.APEL, s.NOMB, s.NUSO;
END$$

-- 8. Members in the range holding a loan (due by fechatope when it is given).
DROP PROCEDURE IF EXISTS splistasconprestamosocios$$
CREATE PROCEDURE splistasconprestamosocios(sociodesde VARCHAR(255), sociohasta VARCHAR(255), tiporeporte VARCHAR(30), fechatope DATETIME)
BEGIN
    SELECT s.NUSO, s.APEL, s.NOMB, s.ALTA, s.BAJA, s.DIRE, s.TELE, s.CODI, s.OBSE, s.CARN, s.VARO, s.ADUL,
           s.NCTO, s.SANC, s.EMAIL, s.USARE, s.foto AS FOTO
    FROM SOCIOS s
    WHERE (COALESCE(sociodesde, '') = '' OR s.APEL >= sociodesde)
      AND (COALESCE(sociohasta, '') = '' OR LEFT(s.APEL, CHAR_LENGTH(sociohasta)) <= sociohasta)
      AND EXISTS (SELECT 1 FROM ALUMNOS a WHERE a.NUSO = s.NUSO
                  AND (fechatope IS NULL OR a.FEDE < DATE(fechatope) + INTERVAL 1 DAY))
    ORDER BY s.APEL, s.NOMB, s.NUSO;
END$$

-- 9. Members in the range who must renew their fee: BAJA before fechatope (today when NULL), as
-- rutinasComunes compares BAJA with Today.
DROP PROCEDURE IF EXISTS splistabajasocios$$
CREATE PROCEDURE splistabajasocios(sociodesde VARCHAR(255), sociohasta VARCHAR(255), tiporeporte VARCHAR(30), fechatope DATETIME)
BEGIN
    SELECT s.NUSO, s.APEL, s.NOMB, s.ALTA, s.BAJA, s.DIRE, s.TELE, s.CODI, s.OBSE, s.CARN, s.VARO, s.ADUL,
           s.NCTO, s.SANC, s.EMAIL, s.USARE, s.foto AS FOTO
    FROM SOCIOS s
    WHERE (COALESCE(sociodesde, '') = '' OR s.APEL >= sociodesde)
      AND (COALESCE(sociohasta, '') = '' OR LEFT(s.APEL, CHAR_LENGTH(sociohasta)) <= sociohasta)
      AND s.BAJA < DATE(COALESCE(fechatope, NOW()))
    ORDER BY s.APEL, s.NOMB, s.NUSO;
END$$

-- 10. Marks (marcar 1) or unmarks (0) for card printing (FICH) the documents whose field tipocampo
-- (the NURE of DALCAMPOSSELECCION: 1 AUTO ... 17 PUBL) lies between filtrodesde and filtrohasta,
-- of class tipopresentacion (FORM.NUFO as text; NULL for every class). tipocampo 0: the whole
-- catalogue, no range.
DROP PROCEDURE IF EXISTS spmarcarlibros$$
CREATE PROCEDURE spmarcarlibros(filtrodesde VARCHAR(255), filtrohasta VARCHAR(255), tipocampo SMALLINT, tipopresentacion VARCHAR(10), marcar SMALLINT)
BEGIN
    CALL fijarrango(filtrodesde, filtrohasta);
    SET @marcar_fich = (marcar <> 0);
    SET @marcar_form = IF(TRIM(tipopresentacion) REGEXP '^[0-9]+$', CAST(TRIM(tipopresentacion) AS SIGNED), NULL);
    SET @marcar_sql = CONCAT('UPDATE LIBROS L SET L.FICH = @marcar_fich WHERE (@marcar_form IS NULL OR L.FORM = @marcar_form) AND ',
        IF(tipocampo = 0, 'TRUE', condicionrango(ELT(tipocampo, 'AUTO', 'TITU', 'NUCO', 'UBIC', 'AUT1', 'TIT1', 'CIUD',
            'EDIT', 'ISBN', 'OBSE', 'NOTA', 'COLE', 'NULI', 'IDIO', 'VALO', 'REFE', 'PUBL'))));
    PREPARE marcarlibros FROM @marcar_sql;
    EXECUTE marcarlibros;
    DEALLOCATE PREPARE marcarlibros;
END$$

-- 11. Links a reference to a document.
DROP PROCEDURE IF EXISTS spinsertarcl_ref$$
CREATE PROCEDURE spinsertarcl_ref(NURE DOUBLE, NULI DOUBLE)
BEGIN
    INSERT INTO CL_REFE (NURE, NULI) VALUES (NURE, NULI);
END$$

-- 12. Unlinks a reference from a document.
DROP PROCEDURE IF EXISTS speliminarcl_ref$$
CREATE PROCEDURE speliminarcl_ref(NURE DOUBLE, NULI DOUBLE)
BEGIN
    DELETE c FROM CL_REFE c WHERE c.NURE = NURE AND c.NULI = NULI;
END$$

-- Column list of splistalibros_Result and splistaincorporaciones_Result (LIBROS without IDCAL and
-- FORM1), and the columns they may be ordered by (the COLU of DALCAMPOSORDEN).
DROP FUNCTION IF EXISTS columnaslibros$$
CREATE FUNCTION columnaslibros() RETURNS TEXT DETERMINISTIC
RETURN 'L.NULI, L.AUTO, L.AUT1, L.TITU, L.TIT1, L.NUCO, L.VALO, L.EDIC, L.VOLU, L.CIUD, L.ANOP, L.PAGI, L.EDIT, L.ISBN, L.OBSE, L.SOLI, L.SIGL, L.NOTA, L.UBIC, L.LETI, L.AUT2, L.TORI, L.TRAD, L.TAMA, L.COLE, L.FORM, L.ADAP, L.PUBL, L.IDIO, L.FOTO, L.TIPO, L.GENE, L.FICH, L.CONS, L.DESI'$$

DROP FUNCTION IF EXISTS ordenlibros$$
CREATE FUNCTION ordenlibros(ordenamiento VARCHAR(50), porDefecto VARCHAR(10)) RETURNS TEXT DETERMINISTIC
RETURN CONCAT(' ORDER BY L.',
    IF(FIND_IN_SET(TRIM(ordenamiento), 'AUTO,TITU,NUCO,UBIC,AUT1,TIT1,VALO,CIUD,EDIT,ISBN,OBSE,NOTA,COLE,TIPO,NULI,SOLI') > 0,
       TRIM(ordenamiento), porDefecto), ', L.NULI')$$

-- 13. New acquisitions: documents added (SOLI) on the days from desde to hasta, ordered by
-- ordenamiento (a DALCAMPOSORDEN column; NULI when empty or unknown).
DROP PROCEDURE IF EXISTS splistaincorporaciones$$
CREATE PROCEDURE splistaincorporaciones(desde DATETIME, hasta DATETIME, ordenamiento VARCHAR(50))
BEGIN
    SET @incorporaciones_desde = COALESCE(DATE(desde), '1000-01-01');
    SET @incorporaciones_hasta = COALESCE(DATE(hasta) + INTERVAL 1 DAY, '9999-12-31');
    SET @incorporaciones_sql = CONCAT('SELECT ', columnaslibros(), ' FROM LIBROS L',
        ' WHERE L.SOLI >= @incorporaciones_desde AND L.SOLI < @incorporaciones_hasta', ordenlibros(ordenamiento, 'NULI'));
    PREPARE incorporaciones FROM @incorporaciones_sql;
    EXECUTE incorporaciones;
    DEALLOCATE PREPARE incorporaciones;
END$$

-- 14. Catalogue search with loan status (Prestado 'P' while on loan, else ''): campofiltro is a
-- COLU of DALCAMPOSSELECCION. Text fields contain filtro; NULI, IDIO and PUBL equal the number
-- filtro; REFE: the document has the reference named filtro.
DROP PROCEDURE IF EXISTS splistalibrosprestados$$
CREATE PROCEDURE splistalibrosprestados(campofiltro VARCHAR(10), filtro VARCHAR(255))
BEGIN
    DECLARE numero DOUBLE DEFAULT IF(TRIM(filtro) REGEXP '^[0-9]+$', CAST(TRIM(filtro) AS DOUBLE), NULL);
    SELECT L.NULI, L.AUTO, L.TITU,
           CASE WHEN EXISTS (SELECT 1 FROM ALUMNOS a WHERE a.NULI = L.NULI) THEN 'P' ELSE '' END AS Prestado
    FROM LIBROS L
    WHERE CASE campofiltro
        WHEN 'NULI' THEN L.NULI = numero
        WHEN 'IDIO' THEN L.IDIO = numero
        WHEN 'PUBL' THEN L.PUBL = numero
        WHEN 'REFE' THEN EXISTS (SELECT 1 FROM CL_REFE c JOIN REFERENC r ON r.NURE = c.NURE
                                 WHERE c.NULI = L.NULI AND r.REFE = filtro)
        ELSE CASE campofiltro
            WHEN 'AUTO' THEN L.AUTO WHEN 'TITU' THEN L.TITU WHEN 'NUCO' THEN L.NUCO WHEN 'UBIC' THEN L.UBIC
            WHEN 'AUT1' THEN L.AUT1 WHEN 'TIT1' THEN L.TIT1 WHEN 'CIUD' THEN L.CIUD WHEN 'EDIT' THEN L.EDIT
            WHEN 'ISBN' THEN L.ISBN WHEN 'OBSE' THEN L.OBSE WHEN 'NOTA' THEN L.NOTA WHEN 'COLE' THEN L.COLE
            WHEN 'VALO' THEN L.VALO END LIKE CONCAT('%', filtro, '%')
    END
    ORDER BY L.TITU, L.NULI;
END$$

-- 15. Catalogue listing (LAUTOR.RPT): documents whose field campofiltro (a COLU of
-- DALCAMPOSSELECCION; AUTO when unknown) lies between desde and hasta, ordered by ordenamiento
-- (a DALCAMPOSORDEN column; AUTO when empty or unknown).
DROP PROCEDURE IF EXISTS splistalibros$$
CREATE PROCEDURE splistalibros(desde VARCHAR(255), hasta VARCHAR(255), campofiltro VARCHAR(10), ordenamiento VARCHAR(50))
BEGIN
    CALL fijarrango(desde, hasta);
    SET @listalibros_sql = CONCAT('SELECT ', columnaslibros(), ' FROM LIBROS L WHERE ',
        condicionrango(IF(FIND_IN_SET(TRIM(campofiltro), 'AUTO,TITU,NUCO,UBIC,AUT1,TIT1,CIUD,EDIT,ISBN,OBSE,NOTA,COLE,NULI,IDIO,VALO,REFE,PUBL') > 0,
                          TRIM(campofiltro), 'AUTO')),
        ordenlibros(ordenamiento, 'AUTO'));
    PREPARE listalibros FROM @listalibros_sql;
    EXECUTE listalibros;
    DEALLOCATE PREPARE listalibros;
END$$

-- 16. Changes a CDU entry's code and subject (its key).
DROP PROCEDURE IF EXISTS spmodificarcdu$$
CREATE PROCEDURE spmodificarcdu(OLDNUCO VARCHAR(50), OLDMATE VARCHAR(255), NUCO VARCHAR(50), MATE VARCHAR(255))
BEGIN
    UPDATE CDU c SET c.NUCO = NUCO, c.MATE = MATE WHERE c.NUCO = OLDNUCO AND c.MATE = OLDMATE;
END$$

-- 17. Advanced catalogue search (FormaBuscarEnCatalogo): filtro is the condition the form builds
-- from its combos (e.g. "TITU LIKE '%quijote%' AND IDIO = 1"), run as it comes over the LIBROS
-- columns and CONTMEMO (the document's contents). P = 'P' while on loan; TIPO = class code:
-- FORM.CORTO (L, PP, OT, MC, MP, DP, CA, NE), 'C' for film (TIPO 2), 'M' for multimedia (TIPO 5).
-- ordenamiento: a DALCAMPOSORDEN column, or empty for no order.
-- The form doubles quotes in the typed text, as SQL Server reads literals, and leaves backslashes
-- as they are; so this procedure is made with NO_BACKSLASH_ESCAPES (a routine keeps the sql_mode
-- it was made with), and a backslash in the text stays a plain character instead of escaping the
-- quote after it.
DROP PROCEDURE IF EXISTS splistalibrosavanzada$$
SET @modo_anterior = @@SESSION.sql_mode$$
SET SESSION sql_mode = CONCAT(@@SESSION.sql_mode, ',NO_BACKSLASH_ESCAPES')$$
CREATE PROCEDURE splistalibrosavanzada(filtro TEXT, ordenamiento VARCHAR(50))
BEGIN
    SET @avanzada_sql = CONCAT(
        'SELECT L.NULI, CASE WHEN EXISTS (SELECT 1 FROM ALUMNOS a WHERE a.NULI = L.NULI) THEN ''P'' ELSE '''' END AS P,',
        ' CASE L.TIPO WHEN 2 THEN ''C'' WHEN 5 THEN ''M'' ELSE L.CORTO END AS TIPO, L.TITU, L.AUTO',
        ' FROM (SELECT B.*, C.CONTMEMO, F.CORTO FROM LIBROS B LEFT JOIN CONTENIDO C ON C.NULI = B.NULI',
        ' LEFT JOIN FORM F ON F.NUFO = B.FORM) L WHERE ', filtro,
        IF(FIND_IN_SET(TRIM(ordenamiento), 'AUTO,TITU,NUCO,UBIC,AUT1,TIT1,VALO,CIUD,EDIT,ISBN,OBSE,NOTA,COLE,TIPO,NULI,SOLI') > 0,
           ordenlibros(ordenamiento, 'NULI'), ''));
    PREPARE avanzada FROM @avanzada_sql;
    EXECUTE avanzada;
    DEALLOCATE PREPARE avanzada;
END$$
SET SESSION sql_mode = @modo_anterior$$

-- 18. Library summary (Ayuda > Información de la Biblioteca): documents of each material type
-- shown by the program (TIPO 1 is hidden everywhere), then all documents, members, current loans
-- and reservations.
DROP PROCEDURE IF EXISTS spinformaciongeneral$$
CREATE PROCEDURE spinformaciongeneral()
BEGIN
    DROP TEMPORARY TABLE IF EXISTS tmp_informacion;
    CREATE TEMPORARY TABLE tmp_informacion (orden INT, Base_de_Datos VARCHAR(100), Ejemplares DECIMAL(18, 0));
    INSERT INTO tmp_informacion
        SELECT t.TIPO + 1, t.NOMB, (SELECT COUNT(*) FROM LIBROS l WHERE l.TIPO = t.TIPO)
        FROM TIPOMATERIAL t WHERE t.TIPO <> 1;
    INSERT INTO tmp_informacion VALUES
        (100, 'Total de documentos', (SELECT COUNT(*) FROM LIBROS)),
        (101, 'Socios', (SELECT COUNT(*) FROM SOCIOS)),
        (102, 'Préstamos', (SELECT COUNT(*) FROM ALUMNOS)),
        (103, 'Reservas', (SELECT COUNT(*) FROM RESERVAS));
    SELECT * FROM tmp_informacion ORDER BY orden;
    DROP TEMPORARY TABLE tmp_informacion;
END$$

-- 19. Claim letters (CARTA.rpt, CIRCULAR.rpt, CARTACUR.rpt): the loans overdue on fechahasta
-- (due before that day; today when NULL), with the paragraphs PAR1 and PAR2 of letter template
-- numo. SOLI = the due date. tiporeporte (FormaCorrespondencia's modes): 'todossocios' every
-- member, 'unsocio' the member nroregistro (NUSO), 'todoscursos' every course, 'uncurso' the course
-- nroregistro (CURS). By member, or by course then member for the course modes.
DROP PROCEDURE IF EXISTS spreclamacion$$
CREATE PROCEDURE spreclamacion(nroregistro VARCHAR(255), tiporeporte VARCHAR(30), numo INT, fechahasta DATETIME)
BEGIN
    SELECT a.NULI, l.AUTO, l.AUT1, l.TITU, l.TIT1, a.CURS, s.APEL, a.FEDE AS SOLI, s.NOMB, a.NUSO, s.DIRE,
           s.CODI, l.VALO, m.PAR1, m.PAR2, s.USARE
    FROM ALUMNOS a
    JOIN LIBROS l ON l.NULI = a.NULI
    JOIN SOCIOS s ON s.NUSO = a.NUSO
    LEFT JOIN MODELOS m ON m.numo = numo
    WHERE a.FEDE < DATE(COALESCE(fechahasta, NOW()))
      AND (COALESCE(tiporeporte, '') <> 'unsocio' OR a.NUSO = nroregistro)
      AND (COALESCE(tiporeporte, '') <> 'uncurso' OR a.CURS = nroregistro)
    ORDER BY IF(tiporeporte IN ('todoscursos', 'uncurso'), a.CURS, NULL), a.NUSO, a.FEDE, a.NULI;
END$$

-- 20. Moves every document of reference NUREanterior to reference NUREnuevo (a document that
-- already has both keeps one link).
DROP PROCEDURE IF EXISTS spcambiarcl_ref$$
CREATE PROCEDURE spcambiarcl_ref(NUREanterior DOUBLE, NUREnuevo DOUBLE)
BEGIN
    UPDATE IGNORE CL_REFE c SET c.NURE = NUREnuevo WHERE c.NURE = NUREanterior;
    DELETE c FROM CL_REFE c WHERE c.NURE = NUREanterior AND NUREanterior <> NUREnuevo;
END$$

DELIMITER ;
