-- Stand-in for the wider hospital program's registration and booking modules: sample data only.
-- Hospitals H1 and H2. User NURSE1 of H1 holds ALLOW_REVERT_STATUS; NURSE2 of H1 does not.
INSERT INTO theatre (th_code, thc_desc) VALUES
    ('TH01', 'MAIN THEATRE 1'), ('TH02', 'MAIN THEATRE 2'), ('TH03', 'MINOR THEATRE');

INSERT INTO doctor (docode, doc_name, shortname) VALUES
    ('D001', 'ARUN KUMAR', 'DR ARUN'), ('D002', 'MEERA NAIR', 'DR MEERA'), ('D003', 'JOHN THOMAS', 'DR JOHN');

INSERT INTO patient (pt_no, ptc_ptname) VALUES
    ('PT00000101', 'RAVI SHANKAR'), ('PT00000102', 'ANITA DAS'), ('PT00000103', 'GEORGE MATHEW'),
    ('PT00000104', 'LATHA MENON'), ('PT00000105', 'SURESH BABU'), ('PT00000106', 'FATIMA BEGUM'),
    ('PT00000123', 'MOHAN LAL');

INSERT INTO ip_admission (ip_no, pt_no, ho_code, docode, discharge_time) VALUES
    ('IP1001', 'PT00000101', 'H1', 'D001', NULL),
    ('IP1002', 'PT00000103', 'H1', 'D002', NULL),
    ('IP1003', 'PT00000105', 'H1', 'D003', NULL),
    ('IP2001', 'PT00000106', 'H2', 'D001', NULL);

INSERT INTO theatre_booking (tb_slno, ho_code, pt_no, ip_no, docode, th_code) VALUES
    (1, 'H1', 'PT00000101', 'IP1001', 'D001', 'TH01'),
    (2, 'H1', 'PT00000102', NULL, 'D002', 'TH02'),
    (3, 'H1', 'PT00000103', 'IP1002', 'D002', 'TH01'),
    (4, 'H1', 'PT00000104', NULL, 'D003', 'TH03'),
    (5, 'H1', 'PT00000123', NULL, 'D001', NULL),
    (6, 'H2', 'PT00000106', 'IP2001', 'D001', 'TH02');
SELECT setval('theatre_booking_tb_slno_seq', 6);

-- Booking 2 is IN, 3 has gone on to SURGERYSTART, 4 is OUT; 1, 5 and 6 have no status yet.
INSERT INTO theatre_booking_status (tb_slno, ho_code, td_code, status_time) VALUES
    (2, 'H1', 'TS01', now() - interval '1 hour'),
    (3, 'H1', 'TS01', now() - interval '3 hours'),
    (3, 'H1', 'TS04', now() - interval '2 hours'),
    (4, 'H1', 'TS01', now() - interval '6 hours'),
    (4, 'H1', 'TS08', now() - interval '4 hours');

INSERT INTO user_rights (ho_code, user_code, module_code, right_type, right_name) VALUES
    ('H1', 'NURSE1', 'TH', 'S', 'ALLOW_REVERT_STATUS');
