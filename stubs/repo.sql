-- Stand-in repo content, loaded by stubs/run after the schema in 001_WinSoftApp/src/software.sql:
-- the account that PreReq writes into Repo.xml, with a SELECT grant, and a few sample rows.
CREATE USER 'welvolia_basic'@'%' IDENTIFIED BY '<repo-password>';
GRANT SELECT ON welvolia_welvolia.* TO 'welvolia_basic'@'%';
INSERT INTO software (Softwaretitle, Version, Publisher, Description, DownloadURL, FolderName, ExeFile, Category) VALUES
('Quill Writer', '2.1', 'Quill Labs', 'A plain word processor for letters and reports.', 'http://update-server.example/apps/QuillWriterSetup.exe', 'Quill Writer', 'QuillWriterSetup.exe', 'Office'),
('Sheet Counter', '1.4', 'Quill Labs', 'A small spreadsheet with charts.', 'http://update-server.example/apps/SheetCounterSetup.exe', 'Sheet Counter', 'SheetCounterSetup.exe', 'Office'),
('Star Racer', '3.0', 'Pixel Forge', 'A racing game across eight planets.', 'http://update-server.example/apps/StarRacerSetup.exe', 'Star Racer', 'StarRacerSetup.exe', 'Games'),
('Lockbox', '5.2', 'Safe Soft', 'Keeps passwords in an encrypted vault.', 'http://update-server.example/apps/LockboxSetup.exe', 'Lockbox', 'LockboxSetup.exe', 'Security'),
('Tune Box', '0.9', 'Pixel Forge', 'Plays and sorts music files.', 'http://update-server.example/apps/TuneBoxSetup.exe', 'Tune Box', 'TuneBoxSetup.exe', 'Sound');
