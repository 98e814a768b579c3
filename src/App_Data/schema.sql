-- Tables read and written by the Package Billing page's domain classes.
CREATE TABLE patient (
    ptno text PRIMARY KEY, salutn text, ptc_ptname text,
    ptc_loadd1 text, ptc_loadd2 text, ptc_loadd3 text, ptc_loadd4 text,
    ptd_dob date,
    ptc_blockmsg text                     -- non-empty: the patient is blocked, with this message
);
CREATE TABLE room_type (
    rt_code text PRIMARY KEY, rtc_desc text, rtc_catg text,
    rmn_taxper numeric, rmn_taxsplitper numeric, rmc_taxonnet text
);
CREATE TABLE bed (
    bd_code text PRIMARY KEY, bdc_no text, rt_code text REFERENCES room_type,
    bdc_halfday text NOT NULL DEFAULT 'N', bdc_typecalc text NOT NULL DEFAULT 'N'
);
CREATE TABLE admission (
    ipno text PRIMARY KEY, ptno text NOT NULL REFERENCES patient, ho_code text NOT NULL,
    ipd_date timestamp, docname text, bd_code text REFERENCES bed,
    status text NOT NULL DEFAULT 'A',     -- A admitted, D discharged
    pkc_status text NOT NULL DEFAULT 'Y', -- N: not marked for package
    dmc_slno text,                        -- final discharge bill number, NULL until billed
    ins_slno text, ip_coperbasedon text, ip_copaymentper numeric
);
CREATE TABLE ip_param (
    ho_code text PRIMARY KEY, ipc_halfdayroomrent text, ipn_gracehour numeric,
    ipn_baserenthour int, ipn_basehrcalc int NOT NULL DEFAULT 0
);
CREATE TABLE room_occupancy (
    rm_slno serial, rmc_occupby text NOT NULL, ipno text NOT NULL REFERENCES admission,
    bd_code text NOT NULL REFERENCES bed, rmc_rtcode text NOT NULL REFERENCES room_type,
    rmd_occupdate timestamp NOT NULL, rmd_relesedate timestamp, rmc_relesetype text,
    patienttype text, pk_code text,
    PRIMARY KEY (rm_slno, rmc_occupby)
);
CREATE TABLE room_rent_detail (
    rm_slno int NOT NULL, rmc_occupby text NOT NULL, rpc_scheme text NOT NULL,
    rdn_amount numeric NOT NULL DEFAULT 0, rdn_discountper numeric NOT NULL DEFAULT 0,
    PRIMARY KEY (rm_slno, rmc_occupby, rpc_scheme),
    FOREIGN KEY (rm_slno, rmc_occupby) REFERENCES room_occupancy
);
CREATE TABLE package (
    pk_code text PRIMARY KEY, pkc_desc text NOT NULL, pkn_amount numeric NOT NULL DEFAULT 0,
    pkn_duration int, pkc_includemedicine text NOT NULL DEFAULT 'Y',
    pkc_includeprocedure text NOT NULL DEFAULT 'Y'
);
CREATE TABLE package_line (
    pk_code text NOT NULL REFERENCES package, line_no int NOT NULL,
    category text NOT NULL,               -- ROM, SVR, VST, BIL, PHB, SUR
    code text NOT NULL,                   -- room type, item, visit type or surgery code
    desc1 text, qty int, loose int, include text,
    PRIMARY KEY (pk_code, line_no)
);
CREATE TABLE patient_package (
    ipno text NOT NULL REFERENCES admission, pk_code text NOT NULL REFERENCES package,
    st_date date NOT NULL, end_date date NOT NULL,
    appamount numeric NOT NULL DEFAULT 0, reason varchar(200), saved_at timestamp,
    PRIMARY KEY (ipno, pk_code)
);
CREATE TABLE bill_line (
    line_id serial PRIMARY KEY, ipno text NOT NULL REFERENCES admission,
    category text NOT NULL,               -- SVR, VST, BIL, PHB, SUR
    bill_no text, bill_slno text NOT NULL, bill_cnt text, bill_date date NOT NULL,
    item_code text NOT NULL DEFAULT '',   -- item, visit type or surgery code
    item_name text, item_catg text, progroup text, doctor text,
    qty int NOT NULL DEFAULT 1, loose int, rate numeric NOT NULL DEFAULT 0,
    gross numeric NOT NULL DEFAULT 0, discount numeric NOT NULL DEFAULT 0,
    net numeric NOT NULL DEFAULT 0, on_advice text NOT NULL DEFAULT 'N',
    batch_no text, doc_type text, itc_slno text, itc_docno text, pk_code text
);
