CREATE TABLE Words (WordID TEXT COLLATE NOCASE);
CREATE TABLE Results (Person TEXT COLLATE NOCASE, Date DATETIME, Accuracy DOUBLE, Speed DOUBLE, Words TEXT COLLATE NOCASE, NoOfWords DOUBLE, WordsPerMinute DOUBLE);
CREATE TABLE Passwords (Person TEXT COLLATE NOCASE, Password TEXT);
CREATE TABLE Config (SoundFile TEXT, ShowTrophy BOOLEAN, TrophySeconds INTEGER, BestSoundFile TEXT, BestPictureFile TEXT, PictureSeconds INTEGER, BestMovieFile TEXT, DelPassword TEXT, ScreenColour INTEGER);
INSERT INTO Config VALUES ('', 1, 5, '', '', 5, '', '', -46);
INSERT INTO Words VALUES ('The quick brown fox jumps over the lazy dog.');
INSERT INTO Words VALUES ('Practice makes perfect.');
INSERT INTO Words VALUES ('Now is the time for all good men to come to the aid of the party.');
