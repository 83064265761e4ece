-- Laundry issue and return documents. Safe to apply again.
CREATE TABLE IF NOT EXISTS laundry_settings (
    hocode varchar(20) PRIMARY KEY,
    query_backdays integer NOT NULL
);

CREATE TABLE IF NOT EXISTS laundry_documents (
    docno varchar(30) PRIMARY KEY,
    irctype varchar(20) NOT NULL,
    irctypename varchar(100) NOT NULL,
    transtype char(1) NOT NULL,
    emc_name varchar(100),
    reference_date date NOT NULL,
    entry_date timestamp NOT NULL
);

CREATE TABLE IF NOT EXISTS laundry_document_items (
    docno varchar(30) NOT NULL REFERENCES laundry_documents ON DELETE CASCADE,
    issued_qty numeric NOT NULL DEFAULT 0,
    received_qty numeric NOT NULL DEFAULT 0
);
