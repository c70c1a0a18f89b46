-- Stand-in data: what the rest of the hospital system (masters, purchases, issues) normally puts in these
-- tables, so that the Department Return page can be tried. Issues are dated today and yesterday.
INSERT INTO hospital (ho_code, hoc_name, hon_decimal) VALUES ('H1', 'City Hospital', 2);
INSERT INTO ipparam (ho_code, ipn_netdecround) VALUES ('H1', 2);

INSERT INTO outlet (ou_code, ouc_desc, ouc_type, ouc_stock) VALUES
    ('PH01', 'Main Pharmacy', 'P', 'Y'),
    ('OT01', 'Operation Theatre', 'D', 'Y'),
    ('ICU01', 'Intensive Care Unit', 'D', 'Y'),
    ('WD01', 'General Ward', 'D', 'N');
INSERT INTO pharmacysetting (ou_code, phc_barcode, phc_purrate_deptret, su_code) VALUES ('PH01', 'Y', 'Y', 'Y');

INSERT INTO finyear (fyc_code, fyd_from, fyd_to)
    SELECT y || '-' || (y + 1), make_date(y, 4, 1), make_date(y + 1, 3, 31) FROM generate_series(2020, 2035) AS y;
-- The Operation Theatre's stock of last month is closed.
INSERT INTO monthlyclose (ou_code, mcn_year, mcn_month, mcc_type)
    SELECT 'OT01', extract(year FROM d)::int, extract(month FROM d)::int, 'O' FROM (SELECT current_date - interval '1 month' AS d) m;

INSERT INTO supplier (su_code, suc_name) VALUES ('S01', 'Medline Distributors'), ('S02', 'Cure Pharma');
INSERT INTO tax (tx_code, txc_alias, txn_salper) VALUES ('T0', 'NIL', 0), ('T5', 'GST 5%', 5), ('T12', 'GST 12%', 12);
INSERT INTO item (it_code, itc_desc, pdn_barcode, mcc_batchrqd, itc_breakable, itn_breakqty) VALUES
    ('I001', 'Paracetamol 500 mg tablet', '8901000000011', 'Y', 'N', 0),
    ('I002', 'Amoxicillin 250 mg capsule (strip of 10)', '8901000000028', 'Y', 'Y', 10),
    ('I003', 'Dextrose 5% 500 ml (box of 5 packs of 2)', '8901000000035', 'Y', 'N', 0),
    ('I004', 'Surgical gloves', '8901000000042', 'N', 'N', 0);

INSERT INTO issuemast (imc_slno, ou_code, imc_oucode, im_no, imd_date, imc_cancel) VALUES
    (1, 'PH01', 'OT01', '000001', current_date + time '09:30', 'N'),
    (2, 'PH01', 'OT01', '000002', current_date + time '14:15', 'N'),
    (3, 'PH01', 'ICU01', '000003', current_date - 1 + time '11:00', 'N');
SELECT setval('issuemast_imc_slno_seq', 3);

INSERT INTO issuedetl (imc_slno, it_code, su_code, itc_batchno, itd_expdate, itn_qty, itc_mrptype, itc_purtype, itn_mrp,
                       itn_originalmrp, tx_code, itn_prate, itn_strip, itn_pack, idn_amount, itc_doctype, itc_docno) VALUES
    (1, 'I001', 'S01', 'PC2401', current_date + 400, 20, 'N', 'N', 2.00, 2.00, 'T5', 1.50, 1, 1, 42.00, 'PR', 'PR0001'),
    (1, 'I002', 'S02', 'AM2402', current_date + 300, 30, 'P', 'P', 45.00, 45.00, 'T12', 38.00, 10, 1, 151.20, 'PR', 'PR0002'),
    (1, 'I003', 'S01', 'DX2403', current_date + 500, 100, 'B', 'B', 500.00, 500.00, 'T0', 420.00, 2, 5, 5000.00, 'PR', 'PR0003'),
    (2, 'I004', 'S02', 'GL2404', current_date + 700, 50, 'N', 'N', 12.00, 12.00, 'T5', 9.00, 1, 1, 630.00, 'PR', 'PR0004'),
    (3, 'I001', 'S01', 'PC2401', current_date + 400, 40, 'N', 'N', 2.00, 2.00, 'T5', 1.50, 1, 1, 84.00, 'PR', 'PR0001'),
    (3, 'I002', 'S02', 'AM2402', current_date + 300, 20, 'P', 'P', 45.00, 45.00, 'T12', 38.00, 10, 1, 100.80, 'PR', 'PR0002');
