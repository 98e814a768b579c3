-- Test data: hospital H1; patient P001's discharged, unbilled admission IP001 with packages PK1
-- and PK2 applied, and one patient for each refusal of the look-up.
TRUNCATE bill_line, patient_package, package_line, package, room_rent_detail, room_occupancy,
    ip_param, admission, bed, room_type, patient RESTART IDENTITY;
INSERT INTO ip_param VALUES ('H1', 'N', 2, 12, 0);
INSERT INTO room_type VALUES ('RT1', 'Single Room', 'Deluxe', 0, 0, 'N'), ('RT2', 'General Ward', 'General', 0, 0, 'N');
INSERT INTO bed VALUES ('B1', '101', 'RT1', 'N', 'N'), ('B2', '201', 'RT2', 'N', 'N');
INSERT INTO patient VALUES
    ('P001', 'Mr', 'john smith', '12 Lake Road', 'Flat 3', 'Kochi', 'Kerala', '1980-05-01', NULL),
    ('P002', 'Mrs', 'ann blocked', NULL, NULL, NULL, NULL, '1970-01-01', 'Outstanding dues'),
    ('P003', 'Mr', 'no package', NULL, NULL, NULL, NULL, '1970-01-01', NULL),
    ('P004', 'Mr', 'already billed', NULL, NULL, NULL, NULL, '1970-01-01', NULL),
    ('P005', 'Mr', 'still admitted', NULL, NULL, NULL, NULL, '1970-01-01', NULL);
INSERT INTO admission (ipno, ptno, ho_code, ipd_date, docname, bd_code, status, pkc_status, dmc_slno) VALUES
    ('IP001', 'P001', 'H1', '2026-11-01 10:00', 'Dr Rao', 'B1', 'D', 'Y', NULL),
    ('IP003', 'P003', 'H1', '2026-11-01 10:00', 'Dr Rao', 'B2', 'D', 'N', NULL),
    ('IP004', 'P004', 'H1', '2026-11-01 10:00', 'Dr Rao', 'B2', 'D', 'Y', 'DB1'),
    ('IP005', 'P005', 'H1', '2026-11-01 10:00', 'Dr Rao', 'B2', 'A', 'Y', NULL);
INSERT INTO package VALUES ('PK1', 'Knee Replacement', 50000, 5, 'Y', 'Y'), ('PK2', 'Dialysis', 8000, 10, 'Y', 'Y'),
    ('PK3', 'Empty Package', 100, 1, 'Y', 'Y');
INSERT INTO package_line VALUES
    ('PK1', 1, 'ROM', 'RT1', NULL, 3, NULL, NULL),
    ('PK1', 2, 'SVR', 'S100', 'Physiotherapy', 2, NULL, NULL),
    ('PK1', 3, 'VST', 'V1', 'Consultation', 1, NULL, NULL),
    ('PK1', 4, 'BIL', 'B200', 'X-Ray', 1, NULL, 'N'),
    ('PK1', 5, 'PHB', 'M1', 'Paracetamol', 10, 5, 'Y'),
    ('PK1', 6, 'SUR', 'SR1', 'Knee Surgery', 1, NULL, NULL),
    ('PK2', 1, 'BIL', 'B201', 'Blood Test', 1, NULL, 'Y');
INSERT INTO patient_package (ipno, pk_code, st_date, end_date) VALUES
    ('IP001', 'PK1', '2026-11-01', '2026-11-05'), ('IP001', 'PK2', '2026-11-01', '2026-11-10');
INSERT INTO room_occupancy VALUES
    (1, 'P', 'IP001', 'B1', 'RT1', '2026-11-01 10:00', '2026-11-06 15:00', 'D', 'General', NULL),
    (2, 'A', 'IP001', 'B2', 'RT2', '2026-11-01 10:00', '2026-11-03 09:00', 'T', 'Attendant', 'PK2');
SELECT setval('room_occupancy_rm_slno_seq', 100);
INSERT INTO room_rent_detail VALUES (1, 'P', 'ROOM', 1500, 10), (1, 'P', 'NURSING', 500, 0), (2, 'A', 'ROOM', 300, 0);
INSERT INTO bill_line (ipno, category, bill_no, bill_slno, bill_cnt, bill_date, item_code, item_name, item_catg, progroup, doctor,
        qty, loose, rate, gross, discount, net, on_advice, batch_no, doc_type, itc_slno, itc_docno, pk_code) VALUES
    ('IP001', 'SVR', 'S-1', 'S1', '1', '2026-11-02', 'S100', 'Physiotherapy', 'Therapy', 'PT', NULL, 3, NULL, 250, 0, 50, 0, 'N', NULL, NULL, NULL, NULL, NULL),
    ('IP001', 'SVR', 'S-2', 'S2', '1', '2026-11-08', 'S100', 'Physiotherapy', 'Therapy', 'PT', NULL, 1, NULL, 250, 0, 0, 0, 'N', NULL, NULL, NULL, NULL, NULL),
    ('IP001', 'VST', 'V-1', 'V1', '1', '2026-11-02', 'V1', 'Consultation', NULL, NULL, 'Dr Rao', 1, NULL, 0, 500, 0, 500, 'N', NULL, NULL, NULL, NULL, NULL),
    ('IP001', 'BIL', 'B-1', 'B1', '1', '2026-11-02', 'B200', 'X-Ray', 'Radiology', 'RAD', NULL, 1, NULL, 800, 0, 0, 0, 'N', NULL, NULL, NULL, NULL, NULL),
    ('IP001', 'BIL', 'B-1', 'B1', '2', '2026-11-02', 'B201', 'Blood Test', 'Lab', 'LAB', NULL, 1, NULL, 300, 0, 0, 0, 'N', NULL, NULL, NULL, NULL, 'PK2'),
    ('IP001', 'PHB', 'P-1', 'P1', '1', '2026-11-02', 'M1', 'Paracetamol', 'Tablet', NULL, NULL, 10, 0, 0, 20, 0, 20, 'Y', 'BT1', 'ISS', '1', 'D1', NULL),
    ('IP001', 'PHB', 'P-1', 'P2', '2', '2026-11-02', 'M2', 'Bandage', 'Dressing', NULL, NULL, 2, 0, 0, 100, 0, 100, 'N', 'BT2', 'ISS', '2', 'D1', NULL),
    ('IP001', 'SUR', 'SU-1', 'SU1', '1', '2026-11-02', 'SR1', 'Knee Surgery', NULL, NULL, NULL, 1, NULL, 0, 30000, 1000, 29000, 'N', NULL, NULL, NULL, NULL, NULL);
