-- Sample data: patients of two hospitals, outlets, one chart out and one back, a user who may add chart requests and one who may not.
INSERT INTO patients VALUES
    ('P1001', 'H1', 'Anita Rao'),
    ('P1002', 'H1', 'Joseph Mathew'),
    ('P1003', 'H1', 'Fatima Begum'),
    ('P1004', 'H1', 'Ravi Kumar'),
    ('P2001', 'H2', 'Meera Pillai');

INSERT INTO outlets VALUES
    ('OPD1', 'General OPD'),
    ('CARD', 'Cardiology Clinic'),
    ('ORTH', 'Orthopaedic Clinic');

INSERT INTO chart_out VALUES
    ('P1002', 'CARD', 'Dr. Suresh Menon', '2026-12-01 09:30', NULL),
    ('P1003', 'ORTH', 'Nurse Lily', '2026-11-20 10:15', '2026-11-21 16:00');

INSERT INTO user_rights VALUES
    ('U001', 'OP', 'CHARTREQUEST', 'H1', true),
    ('U002', 'OP', 'CHARTREQUEST', 'H1', false);
