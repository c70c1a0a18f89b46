-- The tables that the Department Return page reads and writes.
CREATE TABLE hospital (
    ho_code     varchar(10) PRIMARY KEY,
    hoc_name    varchar(100) NOT NULL,
    hon_decimal integer NOT NULL DEFAULT 2
);

CREATE TABLE ipparam (
    ho_code         varchar(10) PRIMARY KEY REFERENCES hospital,
    ipn_netdecround integer NOT NULL DEFAULT 2
);

-- ouc_type: P a pharmacy, D a department outlet.
CREATE TABLE outlet (
    ou_code   varchar(10) PRIMARY KEY,
    ouc_desc  varchar(100) NOT NULL,
    ouc_type  char(1) NOT NULL,
    ouc_stock char(1) NOT NULL DEFAULT 'Y'
);

-- What a pharmacy's screens show: barcode, purchase rate on department returns, supplier (Y or N).
CREATE TABLE pharmacysetting (
    ou_code             varchar(10) PRIMARY KEY REFERENCES outlet,
    phc_barcode         char(1) NOT NULL DEFAULT 'Y',
    phc_purrate_deptret char(1) NOT NULL DEFAULT 'Y',
    su_code             char(1) NOT NULL DEFAULT 'Y'
);

CREATE TABLE finyear (
    fyc_code varchar(9) PRIMARY KEY,
    fyd_from date NOT NULL,
    fyd_to   date NOT NULL
);

-- A month of an outlet whose closing (mcc_type O: outlet stock) is done.
CREATE TABLE monthlyclose (
    ou_code   varchar(10) NOT NULL REFERENCES outlet,
    mcn_year  integer NOT NULL,
    mcn_month integer NOT NULL,
    mcc_type  char(1) NOT NULL,
    PRIMARY KEY (ou_code, mcn_year, mcn_month, mcc_type)
);

CREATE TABLE supplier (
    su_code  varchar(10) PRIMARY KEY,
    suc_name varchar(100) NOT NULL
);

CREATE TABLE tax (
    tx_code    varchar(10) PRIMARY KEY,
    txc_alias  varchar(20) NOT NULL,
    txn_salper numeric(6, 2) NOT NULL DEFAULT 0
);

CREATE TABLE item (
    it_code       varchar(10) PRIMARY KEY,
    itc_desc      varchar(200) NOT NULL,
    pdn_barcode   varchar(30),
    mcc_batchrqd  char(1) NOT NULL DEFAULT 'Y',
    itc_breakable char(1) NOT NULL DEFAULT 'N',
    itn_breakqty  numeric NOT NULL DEFAULT 0
);

-- An issue of the pharmacy ou_code to the department outlet imc_oucode.
CREATE TABLE issuemast (
    imc_slno   serial PRIMARY KEY,
    ou_code    varchar(10) NOT NULL REFERENCES outlet,
    imc_oucode varchar(10) NOT NULL REFERENCES outlet,
    im_no      varchar(6) NOT NULL,
    imd_date   timestamp NOT NULL,
    imc_cancel char(1) NOT NULL DEFAULT 'N'
);

-- itc_mrptype, itc_purtype: N the MRP is per unit, P per strip (itn_strip units), B per box (itn_pack strips).
CREATE TABLE issuedetl (
    itc_slno        serial PRIMARY KEY,
    imc_slno        integer NOT NULL REFERENCES issuemast,
    it_code         varchar(10) NOT NULL REFERENCES item,
    su_code         varchar(10) REFERENCES supplier,
    itc_batchno     varchar(30),
    itd_expdate     date,
    itn_qty         numeric NOT NULL,
    itc_mrptype     char(1) NOT NULL,
    itc_purtype     char(1) NOT NULL,
    itn_mrp         numeric(12, 2) NOT NULL,
    itn_originalmrp numeric(12, 2),
    tx_code         varchar(10) REFERENCES tax,
    itn_prate       numeric(12, 2),
    itn_strip       numeric NOT NULL DEFAULT 1,
    itn_pack        numeric NOT NULL DEFAULT 1,
    idn_amount      numeric(14, 2),
    itc_doctype     varchar(2),
    itc_docno       varchar(20)
);

-- A department return of the lines of one issue; drc_no is the pharmacy's return number.
CREATE TABLE deptretmast (
    drc_slno    serial PRIMARY KEY,
    drc_no      integer NOT NULL,
    ou_code     varchar(10) NOT NULL REFERENCES outlet,
    imc_slno    integer NOT NULL REFERENCES issuemast,
    drd_date    timestamp NOT NULL,
    drc_type    char(1),
    drc_mrptype char(1),
    drc_cancel  char(1) NOT NULL DEFAULT 'N',
    drc_finyear varchar(9),
    drn_amount  numeric(14, 2),
    us_code     varchar(20)
);

CREATE TABLE deptretdetl (
    drd_slno          serial PRIMARY KEY,
    drc_slno          integer NOT NULL REFERENCES deptretmast,
    itc_slno          integer NOT NULL REFERENCES issuedetl,
    it_code           varchar(10) NOT NULL,
    su_code           varchar(10),
    drc_batchno       varchar(30),
    drd_expdate       date,
    drn_qty           numeric NOT NULL,
    drc_mrptype       char(1),
    drn_mrp           numeric(12, 2),
    tx_code           varchar(10),
    txn_salper        numeric(6, 2),
    drc_purtype       char(1),
    drn_prate         numeric(12, 2),
    ouc_stock         char(1),
    drc_oucode        varchar(10),
    drn_strip         numeric,
    drn_pack          numeric,
    drc_batchrqd      char(1),
    drd_date          timestamp,
    drc_cancel        char(1),
    itc_doctype       varchar(2),
    itc_docno         varchar(20),
    pdn_barcode       varchar(30),
    itn_originalmrp   numeric(12, 2),
    dpc_itc_breakable char(1),
    dpn_itn_breakqty  numeric,
    ddc_mhcode        varchar(10),
    us_code           varchar(20),
    drc_finyear       varchar(9),
    ou_code           varchar(10),
    drn_amount        numeric(14, 2)
);
