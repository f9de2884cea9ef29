-- Stand-in for the battery sensors, which write their readings into tblDaten: customer 100200300
-- with three sensors and twelve hours of readings, one every five minutes, up to now. Sensor
-- 1901070003 stays under a limit of 11,80 V. Loading it again replaces these readings.
INSERT IGNORE INTO tblKunde (KdNr) VALUES ('100200300');
INSERT IGNORE INTO tblSerial (KundenID, Serial)
  SELECT KundenID, s.Serial FROM tblKunde,
    (SELECT '1901070001' AS Serial UNION ALL SELECT '1901070002' UNION ALL SELECT '1901070003') s
  WHERE KdNr = '100200300';
DELETE tblDaten FROM tblDaten JOIN tblSerial ON tblDaten.SerialID = tblSerial.SerialID
  WHERE tblSerial.Serial IN ('1901070001', '1901070002', '1901070003');
INSERT INTO tblDaten (SerialID, Wert, Time)
  WITH RECURSIVE n (i) AS (SELECT 143 UNION ALL SELECT i - 1 FROM n WHERE i > 0)
  SELECT tblSerial.SerialID,
         CASE tblSerial.Serial WHEN '1901070001' THEN 12.70 WHEN '1901070002' THEN 12.45 ELSE 11.55 END
           + ROUND(0.15 * SIN(n.i / 12), 2),
         NOW() - INTERVAL (5 * n.i) MINUTE
  FROM n JOIN tblSerial ON tblSerial.Serial IN ('1901070001', '1901070002', '1901070003')
  ORDER BY n.i DESC, tblSerial.SerialID;
