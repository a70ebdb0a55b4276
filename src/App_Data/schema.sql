-- Tables that the reference history page reads.
CREATE TABLE patient (
    pt_no       varchar(20) PRIMARY KEY,
    ptc_ptname  varchar(100) NOT NULL,
    ptc_loadd1  varchar(100),
    ptc_loadd2  varchar(100),
    ptc_loadd3  varchar(100),
    ptc_loadd4  varchar(100),
    ptc_sex     char(1),
    ptd_dob     date
);

CREATE TABLE doctor (
    docode      varchar(20) PRIMARY KEY,
    doc_name    varchar(100) NOT NULL,
    docdeptdesc varchar(100)
);

CREATE TABLE hospital (
    mhcode           varchar(20) PRIMARY KEY,
    hospitalname     varchar(100) NOT NULL,
    hospitaladdress1 varchar(100),
    hospitaladdress2 varchar(100),
    hospitalemail    varchar(100)
);

CREATE TABLE visittype (
    visittypecode varchar(20) PRIMARY KEY,
    visittype     varchar(100) NOT NULL,
    vsc_type      varchar(20)
);

CREATE TABLE referral (
    vreqslno        varchar(20) PRIMARY KEY,
    pt_no           varchar(20) NOT NULL REFERENCES patient,
    vreqdate        date NOT NULL,
    vreqbydocode    varchar(20) REFERENCES doctor,
    vreqtodocode    varchar(20) REFERENCES doctor,
    vrc_reqtomhcode varchar(20) REFERENCES hospital,
    visittypecode   varchar(20) REFERENCES visittype,
    vreqtodate      date,
    vreqcancel      char(1),
    vreqclose       char(1),
    vreqipno        varchar(20),
    visitremarks    text,
    replyremark     text,
    admnreason      text
);

-- The consultation that answered a referral.
CREATE TABLE consultation (
    cv_slno            varchar(20) PRIMARY KEY,
    vreqslno           varchar(20) NOT NULL UNIQUE REFERENCES referral,
    cvc_close          char(1),
    ip_no              varchar(20),
    cvc_ipop           varchar(2),
    cvc_closedremarks  text,
    treatmentcompleted char(1)
);

CREATE TABLE settings (
    mhcode varchar(20) REFERENCES hospital
);
