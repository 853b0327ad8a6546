-- Sample data: one hospital, two outlets, and items for each thing the page does.
INSERT INTO CLINIC VALUES ('H01', 'City General Hospital');
INSERT INTO HOSPITAL_SETTINGS VALUES (2, 2);
INSERT INTO OUTLET VALUES ('OT1', 'Main Pharmacy'), ('OT2', 'Ward Pharmacy');
INSERT INTO CATEGORY VALUES ('C01', 'Tablets'), ('C02', 'Syrups'), ('C03', 'Injections');
INSERT INTO TAX VALUES ('T05', 'GST 5%', 5), ('T12', 'GST 12%', 12);
INSERT INTO SUPPLIER VALUES ('S01', 'Medline Distributors'), ('S02', 'Apex Pharma Supplies'), ('S03', 'Care Traders');
INSERT INTO STORE VALUES ('ST1', 'Central Store'), ('ST2', 'Cold Store');
-- I001 breakable, stocked in three batches; I002 plain, stocked; I003 never stocked;
-- I004 stocked in the last year, all batches at zero now.
INSERT INTO ITEM VALUES
 ('I001', 'Paracetamol 500mg Tablet', 'PCM500', 'C01', 'Y', 10, 10, 1, 'N', 'N', 'T12', 2.5, 1.8),
 ('I002', 'Cough Syrup 100ml', 'CSY100', 'C02', 'N', 1, 1, 1, 'N', 'N', 'T05', 85, 60),
 ('I003', 'Insulin Glargine Pen', 'INSGLA', 'C03', 'N', 1, 1, 1, 'N', 'N', 'T05', 950, 720),
 ('I004', 'Amoxicillin 250mg Capsule', 'AMX250', 'C01', 'Y', 10, 10, 1, 'N', 'N', 'T12', 4, 3);
INSERT INTO OUTLET_STOCK (OT_CODE, IT_CODE, ITC_DOCNO, ITD_DOCDT, ITC_DOCTYPE, ITC_SLNO, SU_CODE, TX_CODE, ST_CODE, BATCH, ITD_EXPDATE, ITN_QTY, ITN_LOOSE, ITN_PRATE, ITN_MRP, ITN_ORIGINALMRP) VALUES
 ('OT1', 'I001', 'GRN101', date('now', '-60 days'), 'G', '001', 'S01', 'T12', 'ST1', 'PB101', date('now', '+400 days'), 50, 5, 1.8, 2.5, 2.5),
 ('OT1', 'I001', 'GRN102', date('now', '-30 days'), 'G', '001', 'S02', 'T12', 'ST1', 'PB102', date('now', '+500 days'), 20, 0, 1.8, 2.5, 2.5),
 ('OT1', 'I001', 'GRN103', date('now', '-10 days'), 'G', '002', 'S01', 'T12', 'ST1', 'PB103', date('now', '+600 days'), 8, 3, 1.9, 2.6, 2.6),
 ('OT1', 'I002', 'GRN104', date('now', '-40 days'), 'G', '001', 'S03', 'T05', 'ST1', 'CS201', date('now', '+300 days'), 40, 0, 60, 85, 85),
 ('OT1', 'I004', 'GRN105', date('now', '-90 days'), 'G', '001', 'S02', 'T12', 'ST1', 'AX301', date('now', '+365 days'), 0, 0, 3, 4, 4),
 ('OT1', 'I004', 'GRN106', date('now', '-20 days'), 'G', '001', 'S01', 'T12', 'ST2', 'AX302', date('now', '+400 days'), 0, 0, 3, 4, 4),
 ('OT2', 'I001', 'GRN107', date('now', '-15 days'), 'G', '001', 'S01', 'T12', 'ST1', 'PB104', date('now', '+450 days'), 30, 0, 1.8, 2.5, 2.5);
