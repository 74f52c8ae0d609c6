-- The tables that the GRN support page reads. Safe to run again.
CREATE TABLE IF NOT EXISTS supplier (
    suc_code text PRIMARY KEY,
    suc_name text NOT NULL
);

CREATE TABLE IF NOT EXISTS item (
    itc_code text PRIMARY KEY,
    itc_desc text NOT NULL,
    mf_code text NOT NULL
);

CREATE TABLE IF NOT EXISTS purchase_order (
    poc_slno serial PRIMARY KEY,
    po_no text NOT NULL,
    store_counter text NOT NULL,
    suc_code text NOT NULL REFERENCES supplier,
    pod_date date NOT NULL,
    po_appr_usr text
);

CREATE TABLE IF NOT EXISTS purchase_order_item (
    poc_slno integer NOT NULL REFERENCES purchase_order,
    itc_code text NOT NULL REFERENCES item,
    ord_qty numeric NOT NULL,
    rec_qty numeric NOT NULL DEFAULT 0
);
