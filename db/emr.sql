-- The EMR tables that the Postpone Surgery Schedule page reads and writes, with sample data around the current day.
SET client_min_messages = warning;
DROP TABLE IF EXISTS notes_form, theatre_booking, surgery, theatre, patient, hospital;

CREATE TABLE hospital (
    hospitalname varchar(100) NOT NULL,
    hospitaladdress1 varchar(100), hospitaladdress2 varchar(100), hospitaladdress3 varchar(100), hospitaladdress4 varchar(100),
    hospitalphone varchar(40), hospitalweb varchar(100), hospitalemail varchar(100)
);
CREATE TABLE patient (pt_no varchar(10) PRIMARY KEY, ptc_ptname varchar(60) NOT NULL);
CREATE TABLE theatre (thc_code varchar(10) PRIMARY KEY, thc_desc varchar(60) NOT NULL);
CREATE TABLE surgery (src_code varchar(10) PRIMARY KEY, src_desc varchar(100) NOT NULL);
-- A theatre booking; ip_no is the visit (pat_type O, out-patient) or admission (I) number, surgeon_code the user.
CREATE TABLE theatre_booking (
    tb_slno serial PRIMARY KEY,
    ho_code varchar(10) NOT NULL, outlet_code varchar(10) NOT NULL,
    pt_no varchar(10) NOT NULL REFERENCES patient, ip_no varchar(20) NOT NULL, pat_type char(1) NOT NULL,
    thc_code varchar(10) NOT NULL REFERENCES theatre, src_code varchar(10) NOT NULL REFERENCES surgery,
    surgeon_code varchar(10) NOT NULL,
    tbd_date timestamp NOT NULL, tbd_enddate timestamp NOT NULL,
    tbc_status varchar(3) NOT NULL,
    psc_remarks varchar(250), psd_reqdate timestamp
);
-- A notes form saved for a booking under a FormCode.
CREATE TABLE notes_form (
    icn_slno serial PRIMARY KEY,
    tb_slno integer NOT NULL REFERENCES theatre_booking,
    form_code varchar(10) NOT NULL
);

INSERT INTO hospital VALUES ('St. Mary General Hospital', '12 Hill Road', 'Park Street', 'Springfield', 'PIN 600001',
    'Ph: 044 2345 6789', 'www.stmary.example', 'info@stmary.example');
INSERT INTO patient VALUES ('0000001001', 'JOHN MATHEW'), ('0000001002', 'ANNA GEORGE'), ('0000001003', 'RAHUL D''SOUZA'),
    ('0000001004', 'MARY THOMAS'), ('0000001005', 'SARA JOSEPH');
INSERT INTO theatre VALUES ('TH1', 'Main Theatre'), ('TH2', 'Minor Theatre');
INSERT INTO surgery VALUES ('S01', 'Appendectomy'), ('S02', 'Cataract Extraction'), ('S03', 'Baker''s Cyst Excision'), ('S04', 'Hernia Repair');
INSERT INTO theatre_booking (ho_code, outlet_code, pt_no, ip_no, pat_type, thc_code, src_code, surgeon_code,
                             tbd_date, tbd_enddate, tbc_status, psc_remarks, psd_reqdate) VALUES
    ('HO1', 'OUT1', '0000001001', 'IP0001', 'I', 'TH1', 'S01', 'DR01', current_date + time '09:00', current_date + time '10:30', 'BKD', NULL, NULL),
    ('HO1', 'OUT1', '0000001002', 'OP0001', 'O', 'TH2', 'S02', 'DR02', current_date + time '11:00', current_date + time '11:45', 'ARD', NULL, NULL),
    ('HO1', 'OUT1', '0000001003', 'IP0002', 'I', 'TH1', 'S03', 'DR01', current_date + time '14:00', current_date + time '15:30', 'POR',
        'Awaiting lab report', current_date + 1 + time '10:00'),
    ('HO1', 'OUT1', '0000001004', 'OP0002', 'O', 'TH2', 'S04', 'DR02', current_date + time '16:00', current_date + time '17:00', 'CAN', NULL, NULL),
    ('HO1', 'OUT1', '0000001001', 'IP0001', 'I', 'TH1', 'S04', 'DR01', current_date + 1 + time '10:00', current_date + 1 + time '11:00', 'BKD', NULL, NULL),
    ('HO1', 'OUT2', '0000001003', 'IP0002', 'I', 'TH1', 'S01', 'DR01', current_date + time '08:00', current_date + time '09:00', 'BKD', NULL, NULL);
INSERT INTO notes_form (tb_slno, form_code) VALUES (2, 'SN01');
