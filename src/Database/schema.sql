-- Tables that the Purchase Return List reads; safe to load on every start.
CREATE TABLE IF NOT EXISTS hospital_settings (
    hon_inventorydecimal integer NOT NULL,  -- decimal places of amounts
    hon_decimal integer NOT NULL            -- decimal places of quantities
);
INSERT INTO hospital_settings (hon_inventorydecimal, hon_decimal)
SELECT 2, 3 WHERE NOT EXISTS (SELECT 1 FROM hospital_settings);

CREATE TABLE IF NOT EXISTS supplier (
    suc_code varchar(20) PRIMARY KEY,
    suc_name varchar(100) NOT NULL
);

CREATE TABLE IF NOT EXISTS app_user (
    usc_code varchar(20) PRIMARY KEY,
    usc_name varchar(100) NOT NULL
);

CREATE TABLE IF NOT EXISTS purchase_return (
    prc_slno serial PRIMARY KEY,
    pr_no varchar(20) NOT NULL,
    prd_date date NOT NULL,
    prc_storecounter varchar(20) NOT NULL,
    suc_code varchar(20) REFERENCES supplier,
    prc_type char(1) NOT NULL,              -- 'R' credit, else cash
    prc_billno varchar(50),
    prn_amount numeric(14, 4) NOT NULL DEFAULT 0,
    prn_tax numeric(14, 4) NOT NULL DEFAULT 0,
    usc_code varchar(20) REFERENCES app_user,
    prc_cancel char(1) NOT NULL DEFAULT 'N'
);

CREATE TABLE IF NOT EXISTS purchase_return_item (
    prc_slno integer NOT NULL REFERENCES purchase_return ON DELETE CASCADE,
    itc_code varchar(20) NOT NULL
);

CREATE TABLE IF NOT EXISTS menu_rights (
    hoc_code varchar(20) NOT NULL,
    usc_code varchar(20) NOT NULL REFERENCES app_user,
    mnc_module varchar(10) NOT NULL,
    mnc_type char(1) NOT NULL,
    mnc_code varchar(20) NOT NULL,
    mnc_name varchar(100) NOT NULL
);
