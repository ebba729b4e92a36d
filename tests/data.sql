-- The tests' own data. 0000000001: insured (co-pay on net) with every kind of charge; 0000000002: admitted
-- with no advances, lab or pharmacy bills; 0000000003: discharged; 0000000004: co-pay on gross, its lab
-- bills saved through the page; 0000000005: its lab bills saved by the business-layer tests.
INSERT INTO category VALUES ('SVA', 'Services A'), ('SVB', 'Services B'), ('VIS', 'Visits'), ('SUR', 'Surgery'), ('OTC', 'OT'),
    ('PHA', 'Pharmacy'), ('LAB', 'Lab'), ('RNT', 'Rent');
INSERT INTO outlet VALUES ('OU1', 'Main'), ('LB1', 'Lab Outlet');
INSERT INTO hospital VALUES ('H01', 'OU1', current_date, 2, 'VIS', 'PHA');
INSERT INTO doctor VALUES ('D01', 'Dr. A', 'Doctor A');
INSERT INTO customer VALUES ('C01', 'Insurer');
INSERT INTO ratecat VALUES ('R01', 'Insurance');
INSERT INTO package VALUES ('PK1', 'Test Package', 5000.00);
INSERT INTO policy VALUES ('INS1', 'Net Policy', 'NP-1', 'N'), ('INS2', 'Gross Policy', 'GP-2', 'G');
INSERT INTO roomtype VALUES ('RT1', 'Ward');
INSERT INTO patient VALUES ('0000000001', 'Mr.', 'PATIENT ONE'), ('0000000002', 'Ms.', 'PATIENT TWO'), ('0000000003', 'Mr.', 'PATIENT THREE'),
    ('0000000004', 'Mr.', 'PATIENT FOUR'), ('0000000005', 'Ms.', 'PATIENT FIVE');
INSERT INTO admission VALUES
    ('IP1', '0000000001', 'H01', current_date - 3 + time '10:00', NULL, 'D01', 'B1', 'C01', 'R01', 'PK1', 'INS1'),
    ('IP2', '0000000002', 'H01', current_date - 1 + time '10:00', NULL, 'D01', 'B2', 'C01', 'R01', NULL, NULL),
    ('IP3', '0000000003', 'H01', current_date - 9 + time '10:00', current_date - 5 + time '10:00', 'D01', 'B3', 'C01', 'R01', NULL, NULL),
    ('IP4', '0000000004', 'H01', current_date - 2 + time '10:00', NULL, 'D01', 'B4', 'C01', 'R01', NULL, 'INS2'),
    ('IP5', '0000000005', 'H01', current_date - 2 + time '10:00', NULL, 'D01', 'B5', 'C01', 'R01', NULL, 'INS1');
INSERT INTO service VALUES
    ('S1', 'IP1', 'SVA', 'P1', 2, 100.00, 10, 20.00, NULL, '0', 18.00, 'Y'),
    ('S2', 'IP1', 'SVB', 'P2', 1, 300.00, 0, 0.00, 50.00, '0', 0.00, 'N');
INSERT INTO visit VALUES ('V1', 'IP1', 200.00, 0, 0.00, 20.00, 'Y'), ('V2', 'IP1', 200.00, 10, 20.00, 0.00, 'N');
INSERT INTO surgery VALUES
    ('R1', 'IP1', current_date - 2 + time '09:00', 'SUR', 1, 1000.00, 100.00, 90.00, 'Y'),
    ('R2', 'IP1', current_date - 2 + time '09:00', 'OTC', 1, 400.00, 0.00, 40.00, 'Y');
INSERT INTO pharmbill VALUES
    ('PB1', 'IP1', 'PH1', current_date - 2 + time '12:00', 'CC', 'OU1', 'D01', 500.00, 0, 0.00, 500.00, 50.00, 50.00, 450.00, 10.00, 2.00, 6.00, 1.00, 1.00, 0.50, NULL, NULL),
    ('PB2', 'IP1', 'PH2', current_date - 1 + time '12:00', 'CC', 'OU1', 'D01', 300.00, 0, 0.00, 300.00, 30.00, 30.00, 270.00, 5.00, 1.00, 3.00, 0.50, NULL, NULL, NULL, NULL);
INSERT INTO dischargebill VALUES ('DB1', 'IP1'), ('DB4', 'IP4'), ('DB5', 'IP5');
INSERT INTO labbill VALUES
    ('L1', 'IP1', 'DB1', 'LB1', current_date - 2 + time '08:00', 'LB1', 300.00, 0.00, 0.00, 300.00, 20.00, 120.00, 180.00, 120.00, NULL),
    ('L2', 'IP1', 'DB1', 'LB2', current_date - 1 + time '08:00', 'LB1', 400.00, 40.00, 0.00, 360.00, 36.00, 36.00, 324.00, 36.00, NULL),
    ('L4A', 'IP4', 'DB4', 'LB4A', current_date - 1 + time '08:00', 'LB1', 200.00, 0.00, 0.00, 200.00, 20.00, 20.00, 180.00, 20.00, NULL),
    ('L4B', 'IP4', 'DB4', 'LB4B', current_date - 1 + time '09:00', 'LB1', 100.00, 0.00, 0.00, 100.00, 10.00, 10.00, 90.00, 10.00, NULL),
    ('L5A', 'IP5', 'DB5', 'LB5A', current_date - 1 + time '08:00', 'LB1', 200.00, 0.00, 0.00, 200.00, 20.00, 20.00, 180.00, 20.00, NULL),
    ('L5B', 'IP5', 'DB5', 'LB5B', current_date - 1 + time '09:00', 'LB1', 100.00, 0.00, 0.00, 100.00, 10.00, 10.00, 90.00, 10.00, NULL);
INSERT INTO labline VALUES
    ('L1', 1, 'LAB', 'Test A', 1, 200.00, 0, 0.00, 200.00, 10, 20.00, 'Y'),
    ('L1', 2, 'LAB', 'Test B', 1, 100.00, 0, 0.00, 100.00, 0, 0.00, 'N'),
    ('L2', 1, 'LAB', 'Test C', 2, 200.00, 10, 40.00, 360.00, 10, 36.00, 'Y'),
    ('L4A', 1, 'LAB', 'Test D', 1, 100.00, 0, 0.00, 100.00, 10, 10.00, 'Y'),
    ('L4A', 2, 'LAB', 'Test E', 1, 100.00, 0, 0.00, 100.00, 10, 10.00, 'Y'),
    ('L4B', 1, 'LAB', 'Test F', 1, 100.00, 0, 0.00, 100.00, 10, 10.00, 'Y'),
    ('L5A', 1, 'LAB', 'Test G', 1, 100.00, 0, 0.00, 100.00, 10, 10.00, 'Y'),
    ('L5A', 2, 'LAB', 'Test H', 1, 100.00, 0, 0.00, 100.00, 10, 10.00, 'Y'),
    ('L5B', 1, 'LAB', 'Test I', 1, 100.00, 0, 0.00, 100.00, 10, 10.00, 'Y');
INSERT INTO advance VALUES
    ('A1', 'IP1', current_date - 3, 'CASH', 1000.00, 'First'),
    ('A2', 'IP1', current_date - 1, 'CARD', 500.00, 'Second');
INSERT INTO roomstay VALUES
    ('M1', 'IP1', 'B1', 'RT1', 'P', current_date - 3 + time '10:00', NULL),
    ('M2', 'IP1', 'B1A', 'RT1', 'B', current_date - 3 + time '11:00', current_date - 1 + time '09:00'),
    ('M3', 'IP2', 'B2', 'RT1', 'P', current_date + time '00:01', NULL);
INSERT INTO roomrent VALUES ('M1', 'RNT', 1000.00, 10, 0, 'Y'), ('M2', 'RNT', 200.00, 0, 0, 'N'), ('M3', 'RNT', 500.00, 0, 0, 'N');
