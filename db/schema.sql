-- Tables of the Theatre Reception page (PostgreSQL).
CREATE TABLE theatre (
    th_code varchar(10) PRIMARY KEY,
    thc_desc varchar(100) NOT NULL
);

CREATE TABLE theatre_status (
    td_code varchar(10) PRIMARY KEY,
    tdc_desc varchar(50) NOT NULL
);

CREATE TABLE doctor (
    docode varchar(10) PRIMARY KEY,
    doc_name varchar(100) NOT NULL,
    shortname varchar(30)
);

CREATE TABLE patient (
    pt_no varchar(20) PRIMARY KEY,
    ptc_ptname varchar(100) NOT NULL
);

CREATE TABLE ip_admission (
    ip_no varchar(20) PRIMARY KEY,
    pt_no varchar(20) NOT NULL REFERENCES patient,
    ho_code varchar(10) NOT NULL,
    docode varchar(10) REFERENCES doctor,
    admit_time timestamp NOT NULL DEFAULT now(),
    discharge_time timestamp
);

CREATE TABLE theatre_booking (
    tb_slno serial PRIMARY KEY,
    ho_code varchar(10) NOT NULL,
    pt_no varchar(20) NOT NULL REFERENCES patient,
    ip_no varchar(20) REFERENCES ip_admission,
    docode varchar(10) REFERENCES doctor,
    th_code varchar(10) REFERENCES theatre,
    booking_time timestamp NOT NULL DEFAULT now()
);

CREATE TABLE theatre_booking_status (
    tbs_slno serial PRIMARY KEY,
    tb_slno integer NOT NULL REFERENCES theatre_booking,
    ho_code varchar(10) NOT NULL,
    td_code varchar(10) NOT NULL REFERENCES theatre_status,
    status_time timestamp NOT NULL DEFAULT now()
);

CREATE TABLE user_rights (
    ho_code varchar(10) NOT NULL,
    user_code varchar(20) NOT NULL,
    module_code varchar(10) NOT NULL,
    right_type varchar(5) NOT NULL,
    right_name varchar(50) NOT NULL
);

CREATE TABLE theatre_revert_log (
    trl_slno serial PRIMARY KEY,
    tb_slno integer NOT NULL REFERENCES theatre_booking,
    reason varchar(500) NOT NULL,
    user_code varchar(20) NOT NULL,
    revert_time timestamp NOT NULL DEFAULT now()
);

INSERT INTO theatre_status (td_code, tdc_desc) VALUES
    ('TS01', 'IN'), ('TS02', 'PREOP'), ('TS03', 'ANESTHESIASTART'), ('TS04', 'SURGERYSTART'),
    ('TS05', 'SURGERYEND'), ('TS06', 'POSTOP'), ('TS07', 'ANESTHESIAEND'), ('TS08', 'OUT');
