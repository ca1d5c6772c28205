CREATE TABLE seg_sesion(id_sesion INTEGER PRIMARY KEY, sesion TEXT, id_usuario_creo INTEGER);
WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i+1 FROM n WHERE i<12)
INSERT INTO seg_sesion SELECT i, 't'||i, i*10 FROM n;
