-- The SCOTT demo schema of the stand-in database (stubs/oradb.sh), on PostgreSQL in place of Oracle.
CREATE ROLE scott LOGIN PASSWORD 'tiger';
GRANT pg_read_all_stats TO scott;
CREATE DATABASE orcl OWNER scott;
\connect orcl
CREATE EXTENSION pg_stat_statements;
-- Oracle's V$SQLAREA, with the one column that the programs read, one statement a line.
CREATE VIEW public.v$sqlarea AS SELECT regexp_replace(query, '\s+', ' ', 'g') AS sql_text FROM pg_stat_statements;
GRANT SELECT ON public.v$sqlarea TO scott;
CREATE SCHEMA scott AUTHORIZATION scott;
SET ROLE scott;
CREATE TABLE scott.emp (
    empno    numeric(4) PRIMARY KEY,
    ename    varchar(10),
    job      varchar(9),
    mgr      numeric(4),
    hiredate date,
    sal      numeric(7,2),
    comm     numeric(7,2),
    deptno   numeric(2)
);
\ir emp.sql
