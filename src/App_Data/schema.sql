-- The tables that the Reorder Level Settings screen reads and writes.
CREATE TABLE IF NOT EXISTS medicine_category (
    mc_code  varchar(20) PRIMARY KEY,
    mcc_desc varchar(200) NOT NULL
);

CREATE TABLE IF NOT EXISTS item (
    it_code  varchar(20) PRIMARY KEY,
    itc_desc varchar(200) NOT NULL,
    mc_code  varchar(20) NOT NULL REFERENCES medicine_category
);

CREATE TABLE IF NOT EXISTS pharmacy_sale (
    it_code   varchar(20) NOT NULL REFERENCES item,
    sale_date date NOT NULL,
    quantity  numeric NOT NULL
);

CREATE TABLE IF NOT EXISTS reorder_setting (
    module    varchar(20) NOT NULL,
    it_code   varchar(20) NOT NULL REFERENCES item,
    min_stock numeric NOT NULL DEFAULT 0,
    max_stock numeric NOT NULL DEFAULT 0,
    min_rol   numeric NOT NULL DEFAULT 0,
    med_rol   numeric NOT NULL DEFAULT 0,
    max_rol   numeric NOT NULL DEFAULT 0,
    PRIMARY KEY (module, it_code)
);
