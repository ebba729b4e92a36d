-- Demo data: one hospital; an insured patient with a package and a full running bill (0000001001),
-- an admitted patient with no advances, lab or pharmacy bills (0000001002), a discharged patient (0000001003).
-- Dates follow today's date, so the stay is always running.
INSERT INTO category VALUES ('SV01', 'Nursing Services'), ('SV02', 'Procedures'), ('VIS', 'Doctor Visits'), ('SUR', 'Surgery'),
    ('OTC', 'OT Charges'), ('PHA', 'Pharmacy'), ('LAB', 'Laboratory'), ('RNT', 'Room Rent'), ('NRC', 'Nursing Charges');
INSERT INTO outlet VALUES ('OU1', 'Main Outlet'), ('LB1', 'Central Laboratory');
INSERT INTO hospital VALUES ('H01', 'OU1', current_date, 2, 'VIS', 'PHA');
INSERT INTO doctor VALUES ('D01', 'Dr. MENON', 'Suresh Menon'), ('D02', 'Dr. RAO', 'Anitha Rao');
INSERT INTO customer VALUES ('C01', 'Star Health Insurance'), ('C02', 'General');
INSERT INTO ratecat VALUES ('R01', 'Insurance'), ('R02', 'General');
INSERT INTO package VALUES ('PK1', 'Appendectomy Package', 25000.00);
INSERT INTO policy VALUES ('INS1', 'Family Floater Gold', 'FFG-778812', 'N');
INSERT INTO roomtype VALUES ('RT1', 'Deluxe Room'), ('RT2', 'Bystander Cot');
INSERT INTO patient VALUES ('0000001001', 'Mr.', 'RAVI KUMAR'), ('0000001002', 'Mrs.', 'LATHA NAIR'), ('0000001003', 'Mr.', 'JOSE THOMAS');

INSERT INTO admission VALUES
    ('IP0001', '0000001001', 'H01', current_date - 5 + time '10:30', NULL, 'D01', 'B-204', 'C01', 'R01', 'PK1', 'INS1'),
    ('IP0002', '0000001002', 'H01', current_date - 2 + time '09:15', NULL, 'D02', 'G-11', 'C02', 'R02', NULL, NULL),
    ('IP0003', '0000001003', 'H01', current_date - 30 + time '08:00', current_date - 25 + time '12:00', 'D01', 'G-12', 'C02', 'R02', NULL, NULL);

INSERT INTO service VALUES
    ('SV1', 'IP0001', 'SV01', 'P101', 2, 500.00, 5, 50.00, NULL, '0', 45.00, 'Y'),
    ('SV2', 'IP0001', 'SV01', 'P102', 1, 300.00, 0, 0.00, NULL, '0', 30.00, 'Y'),
    ('SV3', 'IP0001', 'SV02', 'P201', 1, 1200.00, 0, 100.00, 100.00, '0', 0.00, 'N'),
    ('SV4', 'IP0002', 'SV01', 'P101', 1, 500.00, 0, 0.00, NULL, '0', 0.00, 'N');
INSERT INTO visit VALUES
    ('VS1', 'IP0001', 400.00, 0, 0.00, 40.00, 'Y'),
    ('VS2', 'IP0001', 400.00, 10, 40.00, 0.00, 'N'),
    ('VS3', 'IP0002', 350.00, 0, 0.00, 0.00, 'N');
INSERT INTO surgery VALUES
    ('SR1', 'IP0001', current_date - 4 + time '14:00', 'SUR', 1, 15000.00, 500.00, 1450.00, 'Y'),
    ('SR2', 'IP0001', current_date - 4 + time '14:00', 'OTC', 1, 3000.00, 0.00, 300.00, 'Y');
INSERT INTO pharmbill VALUES
    ('PB1', 'IP0001', 'PH/101', current_date - 4 + time '16:20', 'CC1', 'OU1', 'D01', 1250.00, 4, 50.00, 1200.00, 120.00, 120.00, 1080.00, 30.00, 5.00, 20.00, 3.00, 3.00, 1.00, NULL, NULL),
    ('PB2', 'IP0001', 'PH/102', current_date - 2 + time '11:05', 'CC1', 'OU1', 'D01', 800.00, 0, 0.00, 800.00, 80.00, 80.00, 720.00, 16.00, 2.00, 10.00, 1.00, NULL, NULL, NULL, NULL);
INSERT INTO dischargebill VALUES ('DB1', 'IP0001');
INSERT INTO labbill VALUES
    ('LB1', 'IP0001', 'DB1', 'LB/501', current_date - 4 + time '08:30', 'LB1', 1100.00, 60.00, 0.00, 1040.00, 89.00, 239.00, 801.00, 239.00, NULL),
    ('LB2', 'IP0001', 'DB1', 'LB/502', current_date - 1 + time '07:45', 'LB1', 690.00, 0.00, 0.00, 690.00, 69.00, 69.00, 621.00, 69.00, NULL);
INSERT INTO labline VALUES
    ('LB1', 1, 'LAB', 'Complete Blood Count', 1, 350.00, 0, 0.00, 350.00, 10, 35.00, 'Y'),
    ('LB1', 2, 'LAB', 'Liver Function Test', 1, 600.00, 10, 60.00, 540.00, 10, 54.00, 'Y'),
    ('LB1', 3, 'LAB', 'Urine Routine', 1, 150.00, 0, 0.00, 150.00, 0, 0.00, 'N'),
    ('LB2', 1, 'LAB', 'Blood Sugar', 2, 120.00, 0, 0.00, 240.00, 10, 24.00, 'Y'),
    ('LB2', 2, 'LAB', 'Serum Electrolytes', 1, 450.00, 0, 0.00, 450.00, 10, 45.00, 'Y');
INSERT INTO advance VALUES
    ('AR/1', 'IP0001', current_date - 5, 'CASH', 5000.00, 'Advance at admission'),
    ('AR/2', 'IP0001', current_date - 2, 'CARD', 3000.00, 'Second advance');
INSERT INTO roomstay VALUES
    ('RM1', 'IP0001', 'B-204', 'RT1', 'P', current_date - 5 + time '10:30', NULL),
    ('RM2', 'IP0001', 'B-204A', 'RT2', 'B', current_date - 5 + time '11:00', current_date - 2 + time '10:00'),
    ('RM3', 'IP0002', 'G-11', 'RT1', 'P', current_date - 2 + time '09:15', NULL);
INSERT INTO roomrent VALUES
    ('RM1', 'RNT', 2000.00, 10, 0, 'Y'),
    ('RM1', 'NRC', 500.00, 0, 0, 'Y'),
    ('RM2', 'RNT', 300.00, 5, 0, 'N'),
    ('RM3', 'RNT', 2000.00, 0, 0, 'N');
