-- The project tables the download dialogs read.
CREATE TABLE IF NOT EXISTS FIPSCodes (
    County_Name TEXT NOT NULL,
    State TEXT NOT NULL,
    FIPS_Code TEXT NOT NULL,
    PRIMARY KEY (County_Name, State)
);
CREATE TABLE IF NOT EXISTS PCodes (
    PCode TEXT PRIMARY KEY,
    Anal_Name TEXT,
    WQX_CharacteristicName TEXT,
    WQX_ResultSampFraction TEXT,
    WQX_ResultMeasureUnit TEXT
);
CREATE TABLE IF NOT EXISTS Stations (
    Station_ID TEXT PRIMARY KEY,
    Station_Name TEXT
);
