-- Stand-in for the maker's Oracle database: the tables SK0421 reads, in PostgreSQL.
-- One table per master class (company KAISYA first), the message table, the print serial
-- sequence and the transfer table. Dates are yyyymmdd integers.
DROP TABLE IF EXISTS TENPO, DBNRI, BUNRI, BUMON, SIIRE, MAKER, CLASS, SYOHN, TANTO, REGMF, KMF,
    SNAME, SYSTM, TOKNM, BAINM, MIXMT, MSG, IDO_T CASCADE;
DROP SEQUENCE IF EXISTS PRINT_SEQ;

CREATE TABLE TENPO (KAISYA integer, CD integer, NM varchar(40), PRIMARY KEY (KAISYA, CD));
CREATE TABLE DBNRI (KAISYA integer, CD integer, NM varchar(40), PRIMARY KEY (KAISYA, CD));
CREATE TABLE BUNRI (KAISYA integer, CD integer, NM varchar(40), PRIMARY KEY (KAISYA, CD));
CREATE TABLE BUMON (KAISYA integer, CD integer, NM varchar(40), PRIMARY KEY (KAISYA, CD));
CREATE TABLE SIIRE (KAISYA integer, CD integer, NM varchar(40), PRIMARY KEY (KAISYA, CD));
CREATE TABLE MAKER (KAISYA integer, CD integer, NM varchar(40), PRIMARY KEY (KAISYA, CD));
CREATE TABLE CLASS (KAISYA integer, CD integer, NM varchar(40), PRIMARY KEY (KAISYA, CD));
CREATE TABLE KMF (KAISYA integer, CD bigint, NM varchar(40), PRIMARY KEY (KAISYA, CD));
CREATE TABLE TANTO (KAISYA integer, CD bigint, NM varchar(40), PASSWORD integer NOT NULL DEFAULT 0,
    LEVEL integer NOT NULL DEFAULT 0, PRIMARY KEY (KAISYA, CD));
CREATE TABLE SYOHN (KAISYA integer, TENPO integer, CD bigint, NM varchar(40), PRIMARY KEY (KAISYA, TENPO, CD));
CREATE TABLE REGMF (KAISYA integer, TENPO integer, CD integer, NM varchar(40), PRIMARY KEY (KAISYA, TENPO, CD));
CREATE TABLE TOKNM (KAISYA integer, TENPO integer, CD integer, NM varchar(40), PRIMARY KEY (KAISYA, TENPO, CD));
CREATE TABLE BAINM (KAISYA integer, TENPO integer, CD integer, NM varchar(40), PRIMARY KEY (KAISYA, TENPO, CD));
CREATE TABLE MIXMT (KAISYA integer, TENPO integer, CD integer, NM varchar(40), PRIMARY KEY (KAISYA, TENPO, CD));
CREATE TABLE SNAME (KAISYA integer, MAIN integer, SUB bigint, NM varchar(40), VALUE1 numeric(15, 3) NOT NULL DEFAULT 0,
    PRIMARY KEY (KAISYA, MAIN, SUB));
CREATE TABLE SYSTM (KAISYA integer PRIMARY KEY, HAJIME integer, SIME integer);
CREATE TABLE MSG (NO integer PRIMARY KEY, MSG varchar(200));
CREATE SEQUENCE PRINT_SEQ;

CREATE TABLE IDO_T (
    KAISYA integer, TENPO integer, KUBN integer, S_DATE integer, DELDATE integer NOT NULL DEFAULT 0,
    DENP integer, GYO integer, JAN bigint NOT NULL DEFAULT 0, BUMON integer, ATEN integer, ABUMON integer,
    HINBAN varchar(20) NOT NULL DEFAULT '', COLONO integer NOT NULL DEFAULT 0, COLOR varchar(20) NOT NULL DEFAULT '',
    SIZENO integer NOT NULL DEFAULT 0, SSIZE varchar(20) NOT NULL DEFAULT '', KISETU integer NOT NULL DEFAULT 0,
    KOSU numeric(11, 2) NOT NULL DEFAULT 0, DKIN numeric(11, 2) NOT NULL DEFAULT 0, DKEI numeric(13, 2) NOT NULL DEFAULT 0,
    UKIN numeric(11, 2) NOT NULL DEFAULT 0, UKEI numeric(13, 2) NOT NULL DEFAULT 0,
    PRIMARY KEY (KAISYA, TENPO, DENP, GYO));
