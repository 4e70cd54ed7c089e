-- The host document manager's own tables, for its stand-in (the host program is not rebuilt) and for the
-- tools that read them (003, 005). Plain SQLite, read through the ADODB stand-in: C(n) is VARCHAR(n),
-- memo TEXT, logical BOOLEAN, date DATE, datetime DATETIME; NOT NULL with blank defaults, as FoxPro's Null=No.

-- Documents: one row per document of a folder; location is the document's file name.
CREATE TABLE xdoc (
  doc_id   VARCHAR(24) NOT NULL DEFAULT '',
  fld_id   VARCHAR(24) NOT NULL DEFAULT '',
  doctype  VARCHAR(15) NOT NULL DEFAULT '',
  descript VARCHAR(60) NOT NULL DEFAULT '',
  source   VARCHAR(60) NOT NULL DEFAULT '',
  location VARCHAR(25) NOT NULL DEFAULT ''
);

-- Users: one row per user of the host; password C(35) since 005's upgrade (xuser version 4).
CREATE TABLE xuser (
  userid   VARCHAR(10) NOT NULL DEFAULT '',
  password VARCHAR(35) NOT NULL DEFAULT ''
);

-- Folders (patients): visible_id is the id the user sees; deleted folders stay as rows.
CREATE TABLE xfolder (
  fld_id     VARCHAR(24) NOT NULL DEFAULT '',
  descript   VARCHAR(60) NOT NULL DEFAULT '',
  visible_id VARCHAR(24) NOT NULL DEFAULT '',
  deleted    BOOLEAN NOT NULL DEFAULT 0
);

-- Pick lists: the values of each category (and scope) that the lookup drop-downs offer.
CREATE TABLE lookups (
  category VARCHAR(40) NOT NULL DEFAULT '',
  scope    VARCHAR(20) NOT NULL DEFAULT '',
  value    VARCHAR(80) NOT NULL DEFAULT ''
);
