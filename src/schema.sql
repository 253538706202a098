-- Document types, their statuses, the DOCM entry of a status and the deletion entry of a document
-- type; the column orders are the ones FrmDocmSettings reads and writes by index.
CREATE TABLE IF NOT EXISTS dokumenttyp (
    dokumenttypnr integer PRIMARY KEY,
    bezeichnung   text NOT NULL
);

CREATE TABLE IF NOT EXISTS dokumentstatus (
    dokumentstatusnr integer PRIMARY KEY,
    dokumenttypnr    integer NOT NULL REFERENCES dokumenttyp,
    bezeichnung      text NOT NULL
);

CREATE TABLE IF NOT EXISTS docm_parameter (
    id               serial PRIMARY KEY,
    dokumentstatusnr integer NOT NULL REFERENCES dokumentstatus,
    parameter        text,
    aktiv            boolean NOT NULL,
    erstellt_am      timestamp,
    mutiert_am       timestamp,
    mutierer         integer,
    ro               integer NOT NULL DEFAULT 0,
    clm              integer NOT NULL DEFAULT 0,
    edoka            integer NOT NULL DEFAULT 0,
    outlook_addin    integer NOT NULL DEFAULT 0,
    beschreibung     text
);

CREATE TABLE IF NOT EXISTS docm_loeschscript (
    id            serial PRIMARY KEY,
    dokumenttypnr integer NOT NULL REFERENCES dokumenttyp,
    inhalt        text,
    aktiv         boolean NOT NULL,
    erstellt_am   timestamp,
    mutiert_am    timestamp,
    mutierer      integer,
    ro            integer NOT NULL DEFAULT 0
);
