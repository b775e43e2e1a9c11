-- The song database, SongRepository.accdb: the tables and columns that the program reads and writes.
CREATE TABLE SongList (
    SongID INTEGER PRIMARY KEY AUTOINCREMENT,
    SongName TEXT,
    Artist TEXT,
    Album TEXT,
    Disk TEXT,
    DiskNumber TEXT,
    SongType TEXT,
    Location TEXT,
    Randomize TEXT DEFAULT 'N'
);

CREATE TABLE SingerList (
    SingerID INTEGER PRIMARY KEY AUTOINCREMENT,
    SingerName TEXT
);
