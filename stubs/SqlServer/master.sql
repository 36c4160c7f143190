-- Stand-in for SQL Server: the server catalog the tools read (sysdatabases, sys.databases, sysusers, sysfiles, sysfilegroups,
-- sysobjects, sys.server_principals), as views in MariaDB's `master` database over MariaDB's own catalog.
-- (@@datadir is put in by start.sh: a view may not read it.) The translator points the SQL Server names at these views. Loaded by start.sh on every start.
CREATE TABLE IF NOT EXISTS master.standin_db_state (
    name VARCHAR(64) NOT NULL PRIMARY KEY,
    user_access VARCHAR(20) NOT NULL
);

CREATE OR REPLACE VIEW master.sysdatabases AS
SELECT s.SCHEMA_NAME AS name,
       CAST(CRC32(s.SCHEMA_NAME) % 32000 AS SIGNED) AS dbid,
       CASE WHEN st.user_access = 'SINGLE_USER' THEN 4120 ELSE 16 END AS status,
       IFNULL(st.user_access, 'MULTI_USER') AS user_access_desc,
       CONCAT(@@datadir, s.SCHEMA_NAME, '.mdf') AS filename,
       'ONLINE' AS state_desc,
       TIMESTAMP('2000-01-01') AS crdate
  FROM information_schema.SCHEMATA s
  LEFT JOIN master.standin_db_state st ON st.name = s.SCHEMA_NAME
 WHERE s.SCHEMA_NAME NOT IN ('information_schema', 'performance_schema', 'mysql', 'sys');

CREATE OR REPLACE VIEW master.server_principals AS
SELECT DISTINCT u.User AS name, 'S' AS type, 'SQL_LOGIN' AS type_desc, 'master' AS default_database_name
  FROM mysql.user u
 WHERE u.User <> '' AND u.User NOT IN ('mariadb.sys', 'PUBLIC');

CREATE OR REPLACE VIEW master.sysusers AS
SELECT name, CAST(CRC32(name) % 32000 AS SIGNED) AS uid, 1 AS hasdbaccess, 0 AS issqlrole, 1 AS issqluser
  FROM master.server_principals;

CREATE OR REPLACE VIEW master.sysfiles AS
SELECT 1 AS fileid, DATABASE() AS name, CONCAT(@@datadir, DATABASE(), '.mdf') AS filename, 1 AS groupid;

CREATE OR REPLACE VIEW master.sysobjects AS
SELECT t.TABLE_NAME AS name, CAST(CRC32(t.TABLE_NAME) % 2000000000 AS SIGNED) AS id,
       CASE t.TABLE_TYPE WHEN 'VIEW' THEN 'V' ELSE 'U' END AS xtype,
       CASE t.TABLE_TYPE WHEN 'VIEW' THEN 'V' ELSE 'U' END AS type,
       1 AS uid, IFNULL(t.CREATE_TIME, TIMESTAMP('2000-01-01')) AS crdate
  FROM information_schema.TABLES t
 WHERE t.TABLE_SCHEMA = DATABASE()
UNION ALL
SELECT r.ROUTINE_NAME, CAST(CRC32(r.ROUTINE_NAME) % 2000000000 AS SIGNED),
       CASE r.ROUTINE_TYPE WHEN 'FUNCTION' THEN 'FN' ELSE 'P' END,
       CASE r.ROUTINE_TYPE WHEN 'FUNCTION' THEN 'FN' ELSE 'P' END,
       1, r.CREATED
  FROM information_schema.ROUTINES r
 WHERE r.ROUTINE_SCHEMA = DATABASE()
UNION ALL
SELECT g.TRIGGER_NAME, CAST(CRC32(g.TRIGGER_NAME) % 2000000000 AS SIGNED), 'TR', 'TR', 1, IFNULL(g.CREATED, TIMESTAMP('2000-01-01'))
  FROM information_schema.TRIGGERS g
 WHERE g.TRIGGER_SCHEMA = DATABASE();

CREATE OR REPLACE VIEW master.sysfilegroups AS
SELECT 1 AS groupid, 'PRIMARY' AS groupname, 0 AS allocpolicy, 16 AS status;
