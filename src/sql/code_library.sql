-- Tables of the code-snippet library (dlg_code_select, codes, codeAdd, code_catas, code_cataAdd),
-- created in the connected database.
CREATE TABLE IF NOT EXISTS code_cata (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  subject VARCHAR(200) NOT NULL DEFAULT '',
  isSystem INT NOT NULL DEFAULT 0
);
CREATE TABLE IF NOT EXISTS code (
  id INT NOT NULL AUTO_INCREMENT PRIMARY KEY,
  cataid INT NOT NULL DEFAULT 0,
  code TEXT,
  subject VARCHAR(200) NOT NULL DEFAULT '',
  sortid INT NOT NULL DEFAULT 0
);
