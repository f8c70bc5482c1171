-- Sample rows: two outlets (OUT1, OUT2), requests from 07/12/2026 to 11/12/2026.

INSERT INTO salutation (sa_code, sac_alias) VALUES ('MR', 'Mr.'), ('MRS', 'Mrs.'), ('MS', 'Ms');

INSERT INTO patient (pt_no, sa_code, ptc_ptname, ptc_patientimagename, ptd_dob, gender, ptc_mobile, ptc_email, ptc_loadd1, ptc_loadd2) VALUES
    ('P1001', 'MR',  'John Mathew',  '1001.jpg', '1980-03-15', 'M', '9876543210',    'john.mathew@example.com', '12 Main Street', 'Block B'),
    ('P1002', 'MRS', 'Anna Joseph',  NULL,       '1992-11-02', 'F', '0097150123456', 'anna@example.com',        '4 Lake Road',    NULL),
    ('P1003', 'MS',  'Leela Thomas', NULL,       '2001-12-31', 'F', NULL,            NULL,                      'Flat 9, Hill View Apartments', NULL);

INSERT INTO doctor (do_code, doc_name) VALUES ('D01', 'Dr. Priya Nair'), ('D02', 'Dr. Ravi Menon');

INSERT INTO procedure (pd_code, pdc_desc) VALUES
    ('XR01', 'X-Ray Chest PA View'), ('US01', 'Ultrasound Abdomen'), ('CT01', 'CT Brain Plain');

INSERT INTO radiology_request (outlet_code, request_date, pt_no, ip_no, do_code, request_from, pd_code, priority, remarks, insurance, pending) VALUES
    ('OUT1', '2026-12-08 09:15', 'P1001', NULL,     'D01', 'OPD',       'XR01', 'N', 'Fasting not needed',                          'N', true),
    ('OUT1', '2026-12-07 16:40', 'P1002', 'IP2301', 'D02', 'Ward 3',    'CT01', 'H', 'Check for bleeding after fall, urgent review', 'Y', true),
    ('OUT1', '2026-12-09 11:05', 'P1003', NULL,     'D01', 'OPD',       'US01', 'N', NULL,                                          'N', true),
    ('OUT1', '2026-12-10 23:59', 'P1001', NULL,     'D02', 'Casualty',  'CT01', 'N', '',                                            'N', true),
    ('OUT1', '2026-12-11 08:30', 'P1002', NULL,     'D01', 'OPD',       'XR01', 'N', 'Done already',                                'N', false),
    ('OUT2', '2026-12-09 10:00', 'P1003', NULL,     'D02', 'OPD',       'XR01', 'N', 'Other outlet',                                'N', true),
    ('OUT2', '2026-12-10 14:20', 'P1001', NULL,     'D01', 'OPD',       'US01', 'H', NULL,                                          'N', false);
