-- Stand-in for the ORCA server's database: only the two tables, and the columns, that the search
-- reads and filters on. No rows.
CREATE TABLE tbl_ptinf (
    ptid       bigint PRIMARY KEY,
    kananame   varchar(100),
    name       varchar(100),
    sex        char(1),
    birthday   char(8),
    home_post  varchar(7),
    home_adrs  varchar(200),
    home_banti varchar(200),
    home_tel1  varchar(15)
);

CREATE TABLE tbl_seikyu_main (
    ptid         bigint REFERENCES tbl_ptinf (ptid),
    ptnum        varchar(20),
    sryym        integer,
    nyugaikbn    char(1),
    teisyutusaki integer,
    hknjanum     varchar(8),
    honkzkkbn    char(1),
    kohnum1      varchar(8),
    kohnum2      varchar(8),
    jnissu       integer,
    totalten     integer
);
