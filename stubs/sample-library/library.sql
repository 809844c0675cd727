-- Stand-in for the desktop editor program that keeps the library: a small sample of its database.
-- The tables and columns are those the program queries; dates are milliseconds since 1970.
-- :root is the folder the library is laid out in; every track's file is under :root/music.
CREATE TABLE Tracks (track_id INTEGER PRIMARY KEY, global_id TEXT, title TEXT, artist TEXT, album TEXT,
    genre TEXT, year INTEGER, format TEXT, bpm INTEGER, key TEXT, bit_rate INTEGER, sample_size INTEGER,
    file_size INTEGER, play_time_secs INTEGER, date_added INTEGER, location TEXT, comments TEXT);
CREATE TABLE Mixes (mix_id INTEGER PRIMARY KEY, name TEXT, genre TEXT, play_time_secs INTEGER,
    date_created INTEGER, date_modified INTEGER, comments TEXT, creator_id TEXT);
CREATE TABLE MixImages (id INTEGER, data BLOB);
CREATE TABLE MixTracks (mix_id INTEGER, track_id INTEGER, position INTEGER);
CREATE TABLE Cases (case_id INTEGER PRIMARY KEY, name TEXT, date_created INTEGER, year INTEGER, rating INTEGER,
    play_time_secs INTEGER, times_played INTEGER, last_played INTEGER, creator_id TEXT);
CREATE TABLE CaseTracks (case_id INTEGER, track_id INTEGER);

INSERT INTO Tracks VALUES
 (1, 'g-0001', 'Morning Drive', 'Aurora Lane', 'First Light', 'House', 2010, 'mp3', 124, '8A', 320, 16, 8200000, 245, 1330596000000, :root || '/music/Aurora Lane - Morning Drive.mp3', ''),
 (2, 'g-0002', 'City Pulse', 'Aurora Lane', 'First Light', 'House', 2010, 'mp3', 126, '9A', 320, 16, 9100000, 301, 1330612200000, :root || '/music/Aurora Lane - City Pulse.mp3', ''),
 (3, 'g-0003', 'Deep Blue', 'Kid Meridian', 'Tides', 'Deep House', 2011, 'mp3', 120, '4A', 256, 16, 7000000, 362, 1330596000000, :root || '/music/Kid Meridian - Deep Blue.mp3', ''),
 (4, 'g-0004', 'Low Tide', 'Kid Meridian', 'Tides', 'Deep House', 2011, 'wav', 118, '5A', 1411, 16, 61000000, 3725, 1337083200000, :root || '/music/Kid Meridian - Low Tide.wav', 'live set'),
 (5, 'g-0005', 'Breakline', 'Static Hearts', 'Signal', 'Techno', 2012, 'mp3', 130, '11A', 320, 16, 8800000, 278, 1337083200000, :root || '/music/Static Hearts - Breakline.mp3', ''),
 (6, 'g-0006', 'Night Shift', 'Static Hearts', 'Signal', 'Techno', 2012, 'wav', 132, '12A', 1411, 24, 52000000, 299, 1358672400000, :root || '/music/Static Hearts - Night Shift.wav', ''),
 (7, 'g-0007', 'Sunset Strip', 'Nova Coast', 'Horizons', 'Disco', 2009, 'mp3', 115, '2B', 320, 16, 9400000, 334, 1358672400000, :root || '/music/Nova Coast - Sunset Strip.mp3', ''),
 (8, 'g-0008', 'Glitter Ball', 'Nova Coast', 'Horizons', 'Disco', 2009, 'mp3', 117, '3B', 192, 16, 5600000, 287, 1372953600000, :root || '/music/Nova Coast - Glitter Ball.mp3', ''),
 (9, 'g-0009', 'Echo Chamber', 'Mira Vale', 'Reflections', 'Techno', 2013, 'mp3', 128, '6A', 320, 16, 8100000, 256, 1372953600000, :root || '/music/Mira Vale - Echo Chamber.mp3', ''),
 (10, 'g-0010', 'Last Call', 'Mira Vale', 'Reflections', 'House', 2013, 'mp3', 125, '7A', 320, 16, 8300000, 312, 1372953600000, :root || '/music/Mira Vale - Last Call.mp3', '');

INSERT INTO Mixes VALUES
 (1, 'Warm Up', 'House', 790, 1330596000000, 1337083200000, 'Opening hour', 'dj-one'),
 (2, 'Peak Time', 'Techno', 4280, 1358672400000, 1372953600000, 'Main set', 'dj-one');
INSERT INTO MixTracks VALUES (1, 1, 1), (1, 2, 2), (1, 10, 3), (2, 5, 1), (2, 6, 2), (2, 4, 3);

INSERT INTO Cases VALUES
 (1, 'Deep Cuts', 1330596000000, 2011, 4, 4087, 12, 1372953600000, 'dj-one'),
 (2, 'Disco Box', 1358672400000, 2009, 5, 621, 3, 1372953600000, 'dj-one');
INSERT INTO CaseTracks VALUES (1, 3), (1, 4), (2, 7), (2, 8);
