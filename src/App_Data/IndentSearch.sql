-- The indents (stock requests) raised to each store counter, as the Indent Wise Search page reads them.
CREATE TABLE IF NOT EXISTS indent (
    inc_slno      serial PRIMARY KEY,
    in_no         varchar(20) NOT NULL,
    ind_date      date NOT NULL,
    ouc_desc      varchar(100) NOT NULL,
    store_counter varchar(20) NOT NULL
);
