-- Tables the chart requisition page reads and writes (PostgreSQL).
DROP TABLE IF EXISTS chart_request, chart_out, user_rights, outlets, patients;

CREATE TABLE patients (
    pt_no      varchar(10) NOT NULL,
    mh_code    varchar(10) NOT NULL,
    ptc_ptname varchar(100) NOT NULL,
    PRIMARY KEY (pt_no, mh_code)
);

CREATE TABLE outlets (
    ou_code  varchar(10) PRIMARY KEY,
    ouc_desc varchar(100) NOT NULL
);

-- A chart taken out of the chart room; chd_in is set when it comes back.
CREATE TABLE chart_out (
    pt_no   varchar(10) NOT NULL,
    ou_code varchar(10) NOT NULL REFERENCES outlets,
    takenby varchar(100) NOT NULL,
    chd_out timestamp NOT NULL,
    chd_in  timestamp
);

CREATE TABLE chart_request (
    rrd_date          timestamp NOT NULL,
    ou_code           varchar(10) NOT NULL REFERENCES outlets,
    rrc_mhcode        varchar(10) NOT NULL,
    us_code           varchar(10) NOT NULL,
    rrc_reqby         varchar(100) NOT NULL,
    rrc_chatoutstatus char(1) NOT NULL,
    pt_no             varchar(10) NOT NULL,
    rrc_desc          varchar(80)
);

CREATE TABLE user_rights (
    us_code   varchar(10) NOT NULL,
    mod_code  varchar(10) NOT NULL,
    func_code varchar(30) NOT NULL,
    mh_code   varchar(10) NOT NULL,
    ur_add    boolean NOT NULL,
    PRIMARY KEY (us_code, mod_code, func_code, mh_code)
);
