-- STAND-IN: sample master data. Users, locations and beds are kept by other modules of the
-- hospital system; these few rows stand in for them so that the page can be tried. start.sh loads
-- them when it creates the database.
INSERT INTO USER_PROFILE (UserCode, UserName, Active) VALUES
    ('U001', 'RAJESH KUMAR', 'Y'),
    ('U002', 'ANITA MENON', 'Y'),
    ('U003', 'SURESH NAIR', 'Y'),
    ('U004', 'LEELA THOMAS', 'N');

INSERT INTO HK_LOCATION (HL_CODE, LOCATION, BUILDING, FLOOR) VALUES
    (1, 'GENERAL WARD', 'MAIN BLOCK', 'GROUND FLOOR'),
    (2, 'ICU', 'MAIN BLOCK', 'FIRST FLOOR'),
    (3, 'OPERATION THEATRE', 'SURGICAL BLOCK', 'SECOND FLOOR'),
    (4, 'OUT PATIENT LOBBY', 'OP BLOCK', 'GROUND FLOOR');

INSERT INTO BED_MASTER (BD_CODE, NS, BDC_NO) VALUES
    ('B101', 'NS WARD A', 'BED 1'),
    ('B102', 'NS WARD A', 'BED 2'),
    ('B201', 'NS ICU', 'ICU BED 1'),
    ('B202', 'NS ICU', 'ICU BED 2');
