-- Schema of db.mdb, the visual form editor's own database (mdlEditorPosOggetti opens "db.mdb"
-- in the current folder). Create it with:  sqlite3 db.mdb < db.sql
-- The INSERT gives seven values by position: type, properties and custom properties
-- (BinaryFormatter blobs), an empty text, the parent control ("form" for the form), the
-- control's name and its nesting level.
CREATE TABLE tblPosizioniOggetti (
  tipo_oggetto BLOB, proprieta BLOB, proprieta_custom BLOB, note TEXT, ctrl_padre TEXT,
  nome_ctrl TEXT, livello INTEGER);
