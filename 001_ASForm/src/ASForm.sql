-- The add-in's tables. Plain SQLite, read through the ADODB stand-in: C(n) is VARCHAR(n), memo TEXT,
-- logical BOOLEAN, numeric INTEGER or NUMERIC, date DATE, datetime DATETIME; NOT NULL with blank defaults,
-- as FoxPro's Null=No.

-- Text segments of 002's segment combos: VALUE is listed, EXTENDED appended; ORDER is the list position.
CREATE TABLE CLOOKUP (
  unique_id VARCHAR(10) NOT NULL DEFAULT '',
  category  VARCHAR(15) NOT NULL DEFAULT '',
  value     VARCHAR(50) NOT NULL DEFAULT '',
  extended  TEXT NOT NULL DEFAULT '',
  "ORDER"   INTEGER NOT NULL DEFAULT 0
);
