-- Tables that the diagnosis log page reads. Safe to run again; rows come from the rest of the system.
CREATE TABLE IF NOT EXISTS patient (
    pt_no       varchar(10) PRIMARY KEY,
    ptc_ptname  varchar(60) NOT NULL,
    gender      varchar(10) NOT NULL,
    ptn_yearage integer     NOT NULL
);

CREATE TABLE IF NOT EXISTS icd_code (
    icd_code varchar(10)  PRIMARY KEY,
    icc_desc varchar(250) NOT NULL
);

CREATE TABLE IF NOT EXISTS app_user (
    usc_code varchar(10) PRIMARY KEY,
    usc_name varchar(60) NOT NULL
);

-- primary_flag: 1 principal, 0 secondary; odn_report: 1 provisional, 0 final.
CREATE TABLE IF NOT EXISTS ip_diagnosis (
    id           serial      PRIMARY KEY,
    ip_no        varchar(20) NOT NULL,
    pt_no        varchar(10) NOT NULL REFERENCES patient,
    icd_code     varchar(10) NOT NULL REFERENCES icd_code,
    primary_flag char(1)     NOT NULL,
    odn_report   char(1)     NOT NULL,
    do_code      varchar(10),
    entry_date   timestamp   NOT NULL,
    usc_code     varchar(10) REFERENCES app_user
);
