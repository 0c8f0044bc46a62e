-- The blood bags that the page reads and marks, with a few sample bags of hospital HO01 (web.config's HoCode).
CREATE TABLE IF NOT EXISTS blood_bag (
    bag_no           varchar(100) NOT NULL,
    ho_code          varchar(20)  NOT NULL,
    blood_group_name varchar(20)  NOT NULL,
    component        varchar(100) NOT NULL,
    blood_volume     numeric(10,2) NOT NULL,
    bagged_time      timestamp    NOT NULL,
    expiry_time      timestamp    NOT NULL,
    bag_mark         char(1),
    mark_remarks     varchar(250),
    marked_by        varchar(100),
    PRIMARY KEY (bag_no, ho_code)
);

INSERT INTO blood_bag (bag_no, ho_code, blood_group_name, component, blood_volume, bagged_time, expiry_time) VALUES
    ('BB1001', 'HO01', 'A+',  'WHOLE BLOOD',          350.5, '2026-12-01 09:15', '2027-01-05 09:15'),
    ('BB1002', 'HO01', 'O-',  'PACKED RED CELLS',     280,   '2026-12-03 14:40', '2027-01-14 14:40'),
    ('BB1003', 'HO01', 'B+',  'FRESH FROZEN PLASMA',  200.75,'2026-11-20 18:05', '2027-11-20 18:05')
ON CONFLICT DO NOTHING;
