-- Stand-in for the ORCA database: only the tables and columns that the program reads and writes.
SET client_min_messages = warning;
DROP TABLE IF EXISTS tbl_med_image;
DROP TABLE IF EXISTS tbl_yakujyo;
DROP TABLE IF EXISTS tbl_tensu;

-- drug master (one row per drug and validity period)
CREATE TABLE tbl_tensu (
    hospnum   integer     NOT NULL,
    srycd     varchar(9)  NOT NULL,
    name      varchar(200),
    kananame  varchar(200),
    taniname  varchar(24),
    yukoedymd varchar(8)  NOT NULL
);

-- drug information: effect, colour, shape, mark, caution
CREATE TABLE tbl_yakujyo (
    hospnum integer    NOT NULL,
    teknum  integer,
    srycd   varchar(9) NOT NULL,
    effect  text,
    color   text,
    shape   text,
    mark    text,
    caution text,
    photo   text,
    creymd  varchar(8),
    opid    varchar(16),
    upymd   varchar(8),
    uphms   varchar(6),
    PRIMARY KEY (hospnum, srycd)
);

-- drug picture, base64 text
CREATE TABLE tbl_med_image (
    hospnum   integer    NOT NULL,
    srycd     varchar(9) NOT NULL,
    imagekbn  varchar(1),
    imagedata text,
    opid      varchar(16),
    upymd     varchar(8),
    PRIMARY KEY (hospnum, srycd)
);
