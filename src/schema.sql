-- Tables of the Pathology Request page, with sample patients and admissions to try it with.
DROP TABLE IF EXISTS pathology, inpatient, patient;

CREATE TABLE patient (
    pt_no      varchar(20) PRIMARY KEY,
    ptc_title  varchar(10) NOT NULL,
    ptc_ptname varchar(100) NOT NULL,
    ptc_sex    char(1) NOT NULL,
    ptd_dob    date NOT NULL
);

CREATE TABLE inpatient (
    ip_no           varchar(20) PRIMARY KEY,
    pt_no           varchar(20) NOT NULL REFERENCES patient,
    admission_date  timestamp NOT NULL,
    nursing_station varchar(50) NOT NULL,
    bed_code        varchar(10) NOT NULL,
    bed_number      varchar(10) NOT NULL,
    room_type       varchar(50) NOT NULL,
    rmc_desc        varchar(100)
);

CREATE TABLE pathology (
    pa_code      serial PRIMARY KEY,
    pt_no        varchar(20) NOT NULL REFERENCES patient,
    ip_no        varchar(20),
    do_code      varchar(20),
    pd_code      varchar(20),
    pr_slno      varchar(20),
    req_date     timestamp NOT NULL DEFAULT now(),
    pa_history   text,
    pa_radiology text,
    pa_endoscopy text,
    pa_clinical  text,
    surgery_date date,
    pa_specmen   text,
    pa_spec1     text,
    pa_spec2     text,
    pa_spec3     text,
    pa_spec4     text,
    pa_spec5     text,
    pa_spec6     text,
    pa_spec7     text,
    pa_spec8     text,
    pa_spec9     text,
    comments     text,
    cancelled    boolean NOT NULL DEFAULT FALSE
);

-- Ages are counted from the dates of birth on the day the page opens.
INSERT INTO patient VALUES
    ('P1001', 'MR.', 'JOHN MATHEW', 'M', current_date - interval '40 years 3 months'),
    ('P1002', 'MRS', 'ANNA GEORGE', 'F', current_date - interval '28 years 2 days'),
    ('P1003', 'MS.', 'RIYA THOMAS', 'F', current_date - interval '19 years 7 months 4 days');

INSERT INTO inpatient VALUES
    ('IP5001', 'P1001', '2026-12-01 09:30:00', 'NS 2 - Surgical', 'B214', '214-A', 'Semi Private', 'Twin sharing, window side'),
    ('IP5002', 'P1002', '2026-12-03 18:05:00', 'NS 3 - Gynaecology', 'B305', '305', 'General Ward', NULL),
    ('IP5003', 'P1003', '2026-12-10 11:45:00', 'NS 1 - Medical', 'B102', '102-B', 'Private', 'Single room');
