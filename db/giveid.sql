-- Catalog giveid: the ID list (userdata) and the program versions with their uploaded files (usersystem).
-- Plain SQL that SQL Server and SQLite both run as it is.
-- uselimit and usestart are yyMMdd text: the programs compare them as strings with Format(Now, "yyMMdd").
-- An unclaimed trial ID has guestcheck=1, startsyori=0 and no sikicode, usestart or uselimit;
-- "not locked" is idlock=0 with an empty lockcode.

CREATE TABLE userdata (
    userid      nvarchar(20)  NOT NULL PRIMARY KEY,
    dbno        nvarchar(10)  NOT NULL,
    uselimit    nvarchar(6)   NULL,
    usestart    nvarchar(6)   NULL,
    guestcheck  int           NOT NULL DEFAULT 0,
    startsyori  int           NOT NULL DEFAULT 0,
    sikicode    nvarchar(100) NULL,
    mailaddress nvarchar(100) NULL,
    idlock      int           NOT NULL DEFAULT 0,
    lockcode    nvarchar(20)  NOT NULL DEFAULT ''
);

-- maruversion is the version times 100 and lastupdate the yyMMdd date, as the labels of the programs
-- show them (mitevik Ver1.08 of 2023.12.14, cyvaren Ver1.09 of 2023.12.16).
-- dlsystem/helpdoc stay NULL until an updater uploads the exe and the help PDF.
CREATE TABLE usersystem (
    maruversion1 int         NOT NULL,
    maruversion2 int         NOT NULL,
    lastupdate1  nvarchar(6) NULL,
    lastupdate2  nvarchar(6) NULL,
    dlsystem1    image       NULL,
    dlsystem2    image       NULL,
    helpdoc1     image       NULL,
    helpdoc2     image       NULL
);

INSERT INTO userdata (userid, dbno, guestcheck, startsyori, idlock, lockcode) VALUES ('trial001', '01', 1, 0, 0, '');
INSERT INTO userdata (userid, dbno, guestcheck, startsyori, idlock, lockcode) VALUES ('trial002', '01', 1, 0, 0, '');
INSERT INTO userdata (userid, dbno, guestcheck, startsyori, idlock, lockcode) VALUES ('trial003', '01', 1, 0, 0, '');

INSERT INTO usersystem (maruversion1, maruversion2, lastupdate1, lastupdate2) VALUES (108, 109, '231214', '231216');
