-- The repo's catalogue: MySQLManager.LoadData reads the columns by position, in this order.
CREATE TABLE software (
  id INT AUTO_INCREMENT PRIMARY KEY,
  Softwaretitle VARCHAR(255) NOT NULL,
  Version VARCHAR(50),
  Publisher VARCHAR(255),
  Description TEXT,
  DownloadURL VARCHAR(255),
  FolderName VARCHAR(255),
  ExeFile VARCHAR(255),
  Category VARCHAR(50)
);
