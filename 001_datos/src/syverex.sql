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
  CONSTRAINT FK_TIPOFORMGENE_GENECINE FOREIGN KEY (NUGE) REFERENCES GENECINE (NUGE) ON DELETE CASCADE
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
  PRIMARY KEY (NULI, NUSO, FEPE),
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
  CONSTRAINT FK_CL_REFE_REFERENC FOREIGN KEY (NURE) REFERENCES REFERENC (NURE) ON DELETE CASCADE,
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
-- (Mientras tanto están en 001_datos/src/procedimientos.sql, que scripts/setup-db.sh carga
-- después de este archivo.)
