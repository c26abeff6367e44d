-- Stored procedures behind the function imports of syverexEntities (MariaDB 10.11).
-- Loaded after syverex.sql (scripts/setup-db.sh). Parameter names are those the function imports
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
