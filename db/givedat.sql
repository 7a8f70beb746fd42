-- Catalog givedatNN (NN = userdata.dbno): what the controlling side sends to the controlled side.
-- Plain SQL that SQL Server and SQLite both run as it is.
-- usersg: one row per user; cmdno is the command last sent (999 = nothing yet), the other columns
-- are the stage, character, manpu, talk and face settings it refers to.
-- usergam: one row per user and slot: 1 upload stamp and count, 101-116 characters, 201-216 manpu,
-- 301-316 voices with talk texts, 401-432 face texts, 501 recorded voice, 502 background picture.

CREATE TABLE usersg (
    sgnumber       int            NOT NULL PRIMARY KEY,
    userid         nvarchar(20)   NOT NULL UNIQUE,
    cmdno          int            NOT NULL DEFAULT 999,
    uploadtm       nvarchar(12)   NULL,
    mainxx         int            NOT NULL DEFAULT 0,
    mainyy         int            NOT NULL DEFAULT 0,
    mainww         int            NOT NULL DEFAULT 800,
    mainhh         int            NOT NULL DEFAULT 600,
    gamww          int            NOT NULL DEFAULT 1024,
    gamhh          int            NOT NULL DEFAULT 768,
    chano          int            NOT NULL DEFAULT 1,
    chaxx          int            NOT NULL DEFAULT 0,
    chayy          int            NOT NULL DEFAULT 0,
    chaww          int            NOT NULL DEFAULT 300,
    chahh          int            NOT NULL DEFAULT 400,
    chazoom        int            NOT NULL DEFAULT 100,
    chahyo1        int            NOT NULL DEFAULT 0,
    manno          int            NOT NULL DEFAULT 1,
    manxx          int            NOT NULL DEFAULT 300,
    manyy          int            NOT NULL DEFAULT 0,
    manww          int            NOT NULL DEFAULT 100,
    manhh          int            NOT NULL DEFAULT 100,
    manzoom        int            NOT NULL DEFAULT 100,
    mantm          int            NOT NULL DEFAULT 5,
    manhyo1        int            NOT NULL DEFAULT 0,
    talkno         int            NOT NULL DEFAULT 1,
    talkxx         int            NOT NULL DEFAULT 0,
    talkyy         int            NOT NULL DEFAULT 400,
    talktm         int            NOT NULL DEFAULT 5,
    talkhyo1       int            NOT NULL DEFAULT 0,
    talkhyo2       int            NOT NULL DEFAULT 0,
    talksyu        int            NOT NULL DEFAULT 0,
    talktxt        nvarchar(1000) NULL,
    talkfontname   nvarchar(100)  NOT NULL DEFAULT 'MS UI Gothic',
    talkfontsize   int            NOT NULL DEFAULT 36,
    talkfontcol    int            NOT NULL DEFAULT 0,
    talkfontbold   int            NOT NULL DEFAULT 0,
    talkfontitalic int            NOT NULL DEFAULT 0,
    kaono          int            NOT NULL DEFAULT 1,
    kaoxx          int            NOT NULL DEFAULT 400,
    kaoyy          int            NOT NULL DEFAULT 0,
    kaotm          int            NOT NULL DEFAULT 5,
    kaohyo1        int            NOT NULL DEFAULT 0,
    kaofontname    nvarchar(100)  NOT NULL DEFAULT 'MS UI Gothic',
    kaofontsize    int            NOT NULL DEFAULT 36,
    kaofontcol     int            NOT NULL DEFAULT 0,
    kaofontbold    int            NOT NULL DEFAULT 0,
    kaofontitalic  int            NOT NULL DEFAULT 0,
    sndvol         int            NOT NULL DEFAULT 10,
    pcsndvol       int            NOT NULL DEFAULT 10,
    pcsndspeed     int            NOT NULL DEFAULT 7,
    readtime       int            NOT NULL DEFAULT 2
);

CREATE TABLE usergam (
    userid  nvarchar(20)   NOT NULL,
    gnumber int            NOT NULL,
    gdata   image          NULL,
    guse    int            NOT NULL DEFAULT 0,
    gtext   nvarchar(1000) NULL,
    gtype   nvarchar(10)   NULL,
    gcnt    int            NOT NULL DEFAULT 0,
    PRIMARY KEY (userid, gnumber)
);

-- The unclaimed trial IDs of giveid.userdata whose dbno is the number of this catalog.
INSERT INTO usersg (sgnumber, userid) VALUES (1, 'trial001');
INSERT INTO usersg (sgnumber, userid) VALUES (2, 'trial002');
INSERT INTO usersg (sgnumber, userid) VALUES (3, 'trial003');

-- Slots 1, 101-116, 201-216, 301-316, 401-432, 501 and 502 for every usersg row (d gives 0-999).
WITH d(x) AS (SELECT 0 UNION ALL SELECT 1 UNION ALL SELECT 2 UNION ALL SELECT 3 UNION ALL SELECT 4
    UNION ALL SELECT 5 UNION ALL SELECT 6 UNION ALL SELECT 7 UNION ALL SELECT 8 UNION ALL SELECT 9)
INSERT INTO usergam (userid, gnumber, guse, gcnt)
SELECT s.userid, a.x * 100 + b.x * 10 + c.x, 0, 0
FROM usersg s, d a, d b, d c
WHERE a.x * 100 + b.x * 10 + c.x IN (1, 501, 502)
   OR a.x * 100 + b.x * 10 + c.x BETWEEN 101 AND 116
   OR a.x * 100 + b.x * 10 + c.x BETWEEN 201 AND 216
   OR a.x * 100 + b.x * 10 + c.x BETWEEN 301 AND 316
   OR a.x * 100 + b.x * 10 + c.x BETWEEN 401 AND 432;

-- Background picture: a blank white 64x48 PNG.
UPDATE usergam SET gdata = 0x89504e470d0a1a0a0000000d49484452000000400000003008020000002e29eb480000003f4944415478daedcf310d00000c03a0fa37dd5ad8bb041c903e170101010101010101010101010101010101010101010101010101010101010101010181ab01cad6de0e8e2d542e0000000049454e44ae426082
WHERE gnumber = 502;
