-- Schema of the bill-wise doctor incentive edit page, in its plainest working form.
-- start.sh applies it on every start, so each statement may run again on a filled database.

-- Hospital settings: one row.
CREATE TABLE IF NOT EXISTS hospital (
    hospitaldecimal integer NOT NULL
);
INSERT INTO hospital (hospitaldecimal) SELECT 2 WHERE NOT EXISTS (SELECT 1 FROM hospital);

CREATE TABLE IF NOT EXISTS patient (
    pt_no     varchar(20) PRIMARY KEY,
    ptc_name  varchar(100) NOT NULL,
    sac_alias varchar(10),
    ptc_desc  varchar(50)
);

-- A bill, found by its serial number and kind (L, LR, R, O, OR, S).
CREATE TABLE IF NOT EXISTS bill (
    bmc_slno      integer NOT NULL,
    bmc_type      varchar(2) NOT NULL,
    bm_no         varchar(20) NOT NULL,
    bmd_date      date NOT NULL,
    bmc_ipop      char(1) NOT NULL,
    pt_no         varchar(20) NOT NULL REFERENCES patient,
    doc_name      varchar(100),
    bmn_groamt    numeric NOT NULL DEFAULT 0,
    bmn_netamt    numeric NOT NULL DEFAULT 0,
    rpn_ptpayable numeric NOT NULL DEFAULT 0,
    bmn_tottax    numeric NOT NULL DEFAULT 0,
    bmn_totcess   numeric NOT NULL DEFAULT 0,
    bmn_credit    numeric,
    noninsuredamt numeric NOT NULL DEFAULT 0,
    PRIMARY KEY (bmc_slno, bmc_type)
);

-- A procedure line of a bill, with its doctor's share.
CREATE TABLE IF NOT EXISTS bill_line (
    bmc_slno     integer NOT NULL,
    bmc_type     varchar(2) NOT NULL,
    bmc_cnt      integer NOT NULL,
    pd_code      varchar(20) NOT NULL,
    pd_alias     varchar(20),
    pd_name      varchar(200) NOT NULL,
    doc_name     varchar(100),
    units        numeric NOT NULL DEFAULT 1,
    rate         numeric NOT NULL DEFAULT 0,
    disc         numeric NOT NULL DEFAULT 0,
    discamt      numeric NOT NULL DEFAULT 0,
    netamt       numeric NOT NULL DEFAULT 0,
    bmn_docshper numeric NOT NULL DEFAULT 0,
    bmn_docshamt numeric NOT NULL DEFAULT 0,
    deduct       numeric NOT NULL DEFAULT 0,
    copayamt     numeric NOT NULL DEFAULT 0,
    PRIMARY KEY (bmc_slno, bmc_type, bmc_cnt, pd_code),
    FOREIGN KEY (bmc_slno, bmc_type) REFERENCES bill
);
