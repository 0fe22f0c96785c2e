-- KinsenSekou.mdb: the stringing data (lines and their towers) that ClsDB reads.
-- Built into backup/KinsenSekou.mdb (an SQLite file) beside the program; gaishi 1 = tension tower, 0 = suspension tower.
-- Each row after a line's first holds the span ending at that tower (NoToNo, S, H); the first tower has none.
CREATE TABLE Master (LineName TEXT, ControlCode TEXT);
CREATE TABLE KinsenSekou (No INTEGER, TettouNo TEXT, L1 DOUBLE, L2 DOUBLE, L3 DOUBLE, L4 DOUBLE, L5 DOUBLE, L6 DOUBLE, L7 DOUBLE,
  e DOUBLE, B1 DOUBLE, B2 DOUBLE, B3 DOUBLE, gaishi INTEGER, Shita1 DOUBLE, Shita2 DOUBLE, curve TEXT, I1 DOUBLE, I2 DOUBLE,
  NoToNo TEXT, S DOUBLE, H TEXT, ControlCode TEXT);
INSERT INTO Master VALUES ('北幹線 No.1～No.6', 'LS001');
INSERT INTO Master VALUES ('南支線 No.11～No.13', 'LS002');
INSERT INTO Master VALUES ('東分岐線 No.21', 'LS003');
INSERT INTO Master VALUES ('西幹線 No.31～No.35', 'LS004');
INSERT INTO KinsenSekou VALUES (1, '1', 4.5, 4.5, 4.5, 0, 0, 0, 0, 0.0, 6.0, 6.0, 6.0, 1, 0, 0, '', 320, 320, '', NULL, NULL, 'LS001');
INSERT INTO KinsenSekou VALUES (2, '2', 4.0, 4.0, 4.0, 0, 0, 0, 0, 0.0, 5.5, 5.5, 5.5, 0, 0, 0, '', 180, 180, '1～2', 320, '5.2', 'LS001');
INSERT INTO KinsenSekou VALUES (3, '3', 4.0, 4.0, 4.0, 0, 0, 0, 0, 0.0, 5.5, 5.5, 5.5, 0, 0, 0, '', 180, 180, '2～3', 350, '-3.5', 'LS001');
INSERT INTO KinsenSekou VALUES (4, '4', 4.5, 4.5, 4.5, 0, 0, 0, 0, 0.2, 6.0, 6.0, 6.0, 1, 12, 30, '右', 320, 320, '3～4', 290, '8.0', 'LS001');
INSERT INTO KinsenSekou VALUES (5, '5', 4.0, 4.0, 4.0, 0, 0, 0, 0, 0.0, 5.5, 5.5, 5.5, 0, 0, 0, '', 180, 180, '4～5', 310, '-2.4', 'LS001');
INSERT INTO KinsenSekou VALUES (6, '6', 4.5, 4.5, 4.5, 0, 0, 0, 0, 0.0, 6.0, 6.0, 6.0, 1, 0, 0, '', 320, 320, '5～6', 330, '4.1', 'LS001');
INSERT INTO KinsenSekou VALUES (1, '11', 4.0, 4.0, 4.0, 0, 0, 0, 0, 0.0, 5.5, 5.5, 5.5, 0, 0, 0, '', 180, 180, '', NULL, NULL, 'LS002');
INSERT INTO KinsenSekou VALUES (2, '12', 4.5, 4.5, 4.5, 0, 0, 0, 0, 0.0, 6.0, 6.0, 6.0, 1, 0, 0, '', 320, 320, '11～12', 280, '2.0', 'LS002');
INSERT INTO KinsenSekou VALUES (3, '13', 4.5, 4.5, 4.5, 0, 0, 0, 0, 0.0, 6.0, 6.0, 6.0, 1, 0, 0, '', 320, 320, '12～13', 300, '-1.5', 'LS002');
INSERT INTO KinsenSekou VALUES (1, '21', 4.5, 4.5, 4.5, 0, 0, 0, 0, 0.0, 6.0, 6.0, 6.0, 1, 0, 0, '', 320, 320, '', NULL, NULL, 'LS003');
INSERT INTO KinsenSekou VALUES (1, '31', 4.5, 4.5, 4.5, 0, 0, 0, 0, 0.0, 6.0, 6.0, 6.0, 1, 0, 0, '', 320, 320, '', NULL, NULL, 'LS004');
INSERT INTO KinsenSekou VALUES (2, '32', 4.0, 4.0, 4.0, 0, 0, 0, 0, 0.0, 5.5, 5.5, 5.5, 0, 0, 0, '', 180, 180, '31～32', 300, '3.0', 'LS004');
INSERT INTO KinsenSekou VALUES (3, '33', 4.5, 4.5, 4.5, 0, 0, 0, 0, 0.0, 6.0, 6.0, 6.0, 1, 0, 0, '', 320, 320, '32～33', 340, '-4.0', 'LS004');
INSERT INTO KinsenSekou VALUES (4, '34', 4.0, 4.0, 4.0, 0, 0, 0, 0, 0.0, 5.5, 5.5, 5.5, 0, 0, 0, '', 180, 180, '33～34', 310, '1.5', 'LS004');
INSERT INTO KinsenSekou VALUES (5, '35', 4.0, 4.0, 4.0, 0, 0, 0, 0, 0.0, 5.5, 5.5, 5.5, 0, 0, 0, '', 180, 180, '34～35', 290, '-2.0', 'LS004');
