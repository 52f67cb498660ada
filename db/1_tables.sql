-- Tables of the larger system that MT1205 reads and writes, keyed by company (KAISYA) and code.
CREATE TABLE MSG (NO1 integer, NO2 integer, MSG_1 varchar(200) NOT NULL, PRIMARY KEY (NO1, NO2));

CREATE TABLE TANTO (KAISYA integer, CD bigint, NM varchar(40) NOT NULL, PASSWORD integer NOT NULL DEFAULT 0,
                    LEVEL integer NOT NULL DEFAULT 1, PRIMARY KEY (KAISYA, CD));
CREATE TABLE BUNRI (KAISYA integer, CD integer, NM varchar(40) NOT NULL, PRIMARY KEY (KAISYA, CD));
CREATE TABLE SIIRE (KAISYA integer, CD integer, NM varchar(40) NOT NULL, PRIMARY KEY (KAISYA, CD));
CREATE TABLE TAXMF (KAISYA integer, CD integer, NM varchar(40) NOT NULL, PRIMARY KEY (KAISYA, CD));
CREATE TABLE SNAME (KAISYA integer, MAIN integer, SUB bigint, NM varchar(40) NOT NULL,
                    VALUE1 numeric(12, 2) NOT NULL DEFAULT 0, PRIMARY KEY (KAISYA, MAIN, SUB));

CREATE TABLE BUMON (
  KAISYA integer, CD integer, NM varchar(40) NOT NULL, KANA varchar(40) NOT NULL,
  GRUP integer NOT NULL, BKUBN1 integer NOT NULL, BKUBN2 integer NOT NULL, ZKUBN integer NOT NULL,
  MKUBN integer NOT NULL, GENKARITU numeric(5, 2) NOT NULL, IKUBN integer NOT NULL, SYOKA integer NOT NULL,
  ISIIRE integer NOT NULL, KRRKI integer NOT NULL, KYKF integer NOT NULL, PBAISU integer NOT NULL,
  URITAX integer NOT NULL, SIRTAX integer NOT NULL, TAXNO integer NOT NULL, TAXNO2 integer NOT NULL,
  TAXNO_D integer NOT NULL, NBRITU numeric(5, 2) NOT NULL, NBSDATE integer NOT NULL, NBEDATE integer NOT NULL,
  NKUBN1 integer NOT NULL, NKUBN2 integer NOT NULL, ZONE integer NOT NULL, MENKUBN integer NOT NULL,
  TNMTNO integer NOT NULL, PGMID varchar(10) NOT NULL, TANTO bigint NOT NULL,
  UPDDATE integer NOT NULL, UPDTIME integer NOT NULL,
  PRIMARY KEY (KAISYA, CD));
