-- Stand-in for SQL Server: the server catalog the tools read (sysdatabases, sys.databases, sysusers, sysfiles, sysfilegroups,
-- sysobjects, sysindexes, systypes, sys.server_principals, syslogins, ident_incr), as views in MariaDB's `master` database over MariaDB's own catalog.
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

CREATE OR REPLACE VIEW master.syslogins AS
SELECT name, default_database_name AS dbname
  FROM master.server_principals;

CREATE OR REPLACE VIEW master.sysusers AS
SELECT name, CAST(CRC32(name) % 32000 AS SIGNED) AS uid, 1 AS hasdbaccess, 0 AS issqlrole, 1 AS issqluser
  FROM master.server_principals;

CREATE OR REPLACE VIEW master.sysfiles AS
SELECT 1 AS fileid, DATABASE() AS name, CONCAT(@@datadir, DATABASE(), '.mdf') AS filename, 1 AS groupid;

-- MariaDB keeps no creation time of a view: the stand-in notes it (views are read in creation order, which their
-- dependencies need)
CREATE TABLE IF NOT EXISTS master.standin_created (
    db VARCHAR(64) NOT NULL,
    name VARCHAR(64) NOT NULL,
    created DATETIME(6) NOT NULL,
    PRIMARY KEY (db, name)
);

CREATE OR REPLACE VIEW master.sysobjects AS
SELECT t.TABLE_NAME AS name, CAST(CRC32(t.TABLE_NAME) % 2000000000 AS SIGNED) AS id,
       CASE t.TABLE_TYPE WHEN 'VIEW' THEN 'V' ELSE 'U' END AS xtype,
       CASE t.TABLE_TYPE WHEN 'VIEW' THEN 'V' ELSE 'U' END AS type,
       1 AS uid, IFNULL((SELECT c.created FROM master.standin_created c WHERE c.db = t.TABLE_SCHEMA AND c.name = t.TABLE_NAME),
                        IFNULL(t.CREATE_TIME, TIMESTAMP('2000-01-01'))) AS crdate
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

-- indid 1: a table's primary key (InnoDB clusters on it), 0: a table without one (a heap), 2: other indexes
CREATE OR REPLACE VIEW master.sysindexes AS
SELECT CAST(CRC32(s.TABLE_NAME) % 2000000000 AS SIGNED) AS id, CASE s.INDEX_NAME WHEN 'PRIMARY' THEN 1 ELSE 2 END AS indid,
       1 AS groupid, s.INDEX_NAME AS name
  FROM information_schema.STATISTICS s
 WHERE s.TABLE_SCHEMA = DATABASE()
 GROUP BY s.TABLE_NAME, s.INDEX_NAME
UNION ALL
SELECT CAST(CRC32(t.TABLE_NAME) % 2000000000 AS SIGNED), 0, 1, t.TABLE_NAME
  FROM information_schema.TABLES t
 WHERE t.TABLE_SCHEMA = DATABASE() AND t.TABLE_TYPE = 'BASE TABLE'
   AND NOT EXISTS (SELECT 1 FROM information_schema.STATISTICS p WHERE p.TABLE_SCHEMA = t.TABLE_SCHEMA AND p.TABLE_NAME = t.TABLE_NAME AND p.INDEX_NAME = 'PRIMARY');

-- user-defined types (sp_addtype): MariaDB has none, so the stand-in keeps them here, per database
CREATE TABLE IF NOT EXISTS master.standin_types (
    db VARCHAR(64) NOT NULL,
    name VARCHAR(128) NOT NULL,
    base_type VARCHAR(128) NOT NULL,
    length INT NOT NULL,
    allownulls TINYINT NOT NULL,
    usertype INT NOT NULL AUTO_INCREMENT,
    PRIMARY KEY (db, name),
    KEY (usertype)
) AUTO_INCREMENT = 257;

CREATE OR REPLACE VIEW master.systypes AS
SELECT v.name, v.xtype, v.length, 1 AS allownulls, v.usertype
  FROM (SELECT 'bit' AS name, 104 AS xtype, 1 AS length, 16 AS usertype UNION ALL SELECT 'tinyint', 48, 1, 5
        UNION ALL SELECT 'smallint', 52, 2, 6 UNION ALL SELECT 'int', 56, 4, 7 UNION ALL SELECT 'bigint', 127, 8, 0
        UNION ALL SELECT 'decimal', 106, 17, 24 UNION ALL SELECT 'numeric', 108, 17, 25 UNION ALL SELECT 'float', 62, 8, 8
        UNION ALL SELECT 'real', 59, 4, 23 UNION ALL SELECT 'money', 60, 8, 11 UNION ALL SELECT 'datetime', 61, 8, 12
        UNION ALL SELECT 'smalldatetime', 58, 4, 22 UNION ALL SELECT 'char', 175, 8000, 1 UNION ALL SELECT 'varchar', 167, 8000, 2
        UNION ALL SELECT 'nchar', 239, 8000, 0 UNION ALL SELECT 'nvarchar', 231, 8000, 0 UNION ALL SELECT 'sysname', 231, 256, 18
        UNION ALL SELECT 'text', 35, 16, 19 UNION ALL SELECT 'ntext', 99, 16, 0 UNION ALL SELECT 'image', 34, 16, 20
        UNION ALL SELECT 'binary', 173, 8000, 3 UNION ALL SELECT 'varbinary', 165, 8000, 4 UNION ALL SELECT 'uniqueidentifier', 36, 16, 0) v
UNION ALL
SELECT u.name, b.xtype, u.length, u.allownulls, u.usertype
  FROM master.standin_types u
  JOIN (SELECT 'bit' AS name, 104 AS xtype UNION ALL SELECT 'tinyint', 48 UNION ALL SELECT 'smallint', 52 UNION ALL SELECT 'int', 56
        UNION ALL SELECT 'bigint', 127 UNION ALL SELECT 'decimal', 106 UNION ALL SELECT 'float', 62 UNION ALL SELECT 'datetime', 61
        UNION ALL SELECT 'char', 175 UNION ALL SELECT 'varchar', 167 UNION ALL SELECT 'nvarchar', 231 UNION ALL SELECT 'uniqueidentifier', 36) b
    ON b.name = SUBSTRING_INDEX(u.base_type, '(', 1)
 WHERE u.db = DATABASE();

-- IDENT_INCR(table): the identity increment of a table with an AUTO_INCREMENT column, else NULL
CREATE OR REPLACE FUNCTION master.ident_incr(db VARCHAR(64), t VARCHAR(64)) RETURNS INT READS SQL DATA
RETURN (SELECT IF(COUNT(*) > 0, @@auto_increment_increment, NULL) FROM information_schema.COLUMNS c
         WHERE c.TABLE_SCHEMA = db AND c.TABLE_NAME = t AND c.EXTRA LIKE '%auto_increment%');

-- NEWID(): a random id (version 4) in upper case, as SQL Server's NEWID() is random; MariaDB's UUID() is time-based and
-- ends alike for every id. The translator's NEWID() and the procedures of Database/ make their ids with it.
CREATE OR REPLACE FUNCTION master.newid() RETURNS CHAR(36) NOT DETERMINISTIC NO SQL
RETURN CONCAT(HEX(RANDOM_BYTES(4)), '-', HEX(RANDOM_BYTES(2)), '-4', SUBSTR(HEX(RANDOM_BYTES(2)), 2), '-',
              HEX(8 + ORD(RANDOM_BYTES(1)) % 4), SUBSTR(HEX(RANDOM_BYTES(2)), 2), '-', HEX(RANDOM_BYTES(6)));
