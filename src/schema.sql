-- The two tables the program reads and writes. Temperature's reading columns are text: Button28
-- compares those cells with "" before it converts them.
CREATE TABLE IF NOT EXISTS Temperature (
  Nomor INT,
  Waktu VARCHAR(20),
  Temperature VARCHAR(20),
  Magnetization VARCHAR(20)
);

CREATE TABLE IF NOT EXISTS Config (
  No VARCHAR(10),
  Config VARCHAR(50),
  Codes VARCHAR(50),
  Cycle VARCHAR(50)
);
