-- The hospital tables that the radiology pending list reads (PostgreSQL).

CREATE TABLE salutation (
    sa_code   varchar(10) PRIMARY KEY,
    sac_alias varchar(20) NOT NULL
);

CREATE TABLE patient (
    pt_no                varchar(20) PRIMARY KEY,
    sa_code              varchar(10) NOT NULL REFERENCES salutation,
    ptc_ptname           varchar(100) NOT NULL,
    ptc_patientimagename varchar(100),
    ptd_dob              date NOT NULL,
    gender               char(1) NOT NULL,
    ptc_mobile           varchar(20),
    ptc_email            varchar(100),
    ptc_loadd1           varchar(100) NOT NULL,
    ptc_loadd2           varchar(100)
);

CREATE TABLE doctor (
    do_code  varchar(10) PRIMARY KEY,
    doc_name varchar(100) NOT NULL
);

CREATE TABLE procedure (
    pd_code  varchar(10) PRIMARY KEY,
    pdc_desc varchar(200) NOT NULL
);

-- priority 'H' is high; insurance 'Y' marks an insured request.
CREATE TABLE radiology_request (
    key_slno     serial PRIMARY KEY,
    outlet_code  varchar(10) NOT NULL,
    request_date timestamp NOT NULL,
    pt_no        varchar(20) NOT NULL REFERENCES patient,
    ip_no        varchar(20),
    do_code      varchar(10) NOT NULL REFERENCES doctor,
    request_from varchar(100),
    pd_code      varchar(10) NOT NULL REFERENCES procedure,
    priority     char(1) NOT NULL DEFAULT 'N',
    remarks      varchar(500),
    insurance    char(1) NOT NULL DEFAULT 'N',
    pending      boolean NOT NULL DEFAULT true
);

-- web_image_path: the web folder that holds PatientPhoto/.
CREATE TABLE hospital_settings (
    web_image_path varchar(200) NOT NULL
);

INSERT INTO hospital_settings (web_image_path) VALUES ('../Files');
