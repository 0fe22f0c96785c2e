-- PowerLine.mdb: the conductor data that ClsDB.GetPowerLineDt reads.
-- Built into backup/PowerLine.mdb (an SQLite file) beside the program. Units: 弾性係数_SI kN/mm²,
-- 弾性係数_CGS 10³ kgf/mm², 線膨張係数 10⁻⁶/℃, 合計断面積 mm², 直径 mm, 重量 kg/m, 張力 (breaking load) kN / kgf.
CREATE TABLE PowerLineData (Key INTEGER, No INTEGER, 種別 TEXT, サイズ TEXT, 弾性係数_SI DOUBLE, 弾性係数_CGS DOUBLE,
  線膨張係数 DOUBLE, 合計断面積 DOUBLE, 直径 DOUBLE, 重量 DOUBLE, 張力_SI DOUBLE, 張力_CGS DOUBLE);
INSERT INTO PowerLineData VALUES (1, 1, 'ACSR', '160', 80.4, 8.2, 18.9, 183.4, 17.5, 0.735, 56.1, 5720);
INSERT INTO PowerLineData VALUES (2, 2, 'ACSR', '240', 80.4, 8.2, 18.9, 274.3, 22.4, 1.110, 98.6, 10050);
INSERT INTO PowerLineData VALUES (3, 3, 'ACSR', '410', 80.4, 8.2, 18.9, 463.6, 28.5, 1.673, 136.0, 13870);
INSERT INTO PowerLineData VALUES (4, 4, 'HDCC', '100', 118.0, 12.0, 17.0, 100.4, 12.9, 0.904, 39.8, 4060);
