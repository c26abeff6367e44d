-- Procedimientos almacenados. PROVISIONAL (rama db): sólo splistalibrosprestados, mínimo, para
-- probar la búsqueda del catálogo; la rama procs escribe este archivo completo y lo sustituye.
DELIMITER $$

-- Documentos con su estado de préstamo ('P' prestado), buscando filtro en la columna campofiltro.
DROP PROCEDURE IF EXISTS splistalibrosprestados$$
CREATE PROCEDURE splistalibrosprestados(campofiltro VARCHAR(10), filtro VARCHAR(255))
BEGIN
    SELECT L.NULI, L.AUTO, L.TITU,
           CASE WHEN EXISTS (SELECT 1 FROM ALUMNOS a WHERE a.NULI = L.NULI) THEN 'P' ELSE '' END AS Prestado
    FROM LIBROS L
    WHERE CASE campofiltro WHEN 'AUTO' THEN L.AUTO WHEN 'TITU' THEN L.TITU END LIKE CONCAT('%', filtro, '%')
    ORDER BY L.TITU, L.NULI;
END$$

DELIMITER ;
