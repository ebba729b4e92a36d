-- Tables of the in-patient bill-edit page. Serial numbers are text, as the page passes them as text.
CREATE TABLE hospital (
    mh_code          varchar(10) PRIMARY KEY,
    ou_code          varchar(10) NOT NULL,
    ipd_paramdate    date NOT NULL,             -- the in-patient module's current date
    ipn_netdecround  integer NOT NULL,          -- decimal places of totals
    ipc_vscode       varchar(10) NOT NULL,      -- bill category of doctor visits
    ipc_phcode       varchar(10) NOT NULL       -- bill category of pharmacy
);
CREATE TABLE outlet    (ou_code varchar(10) PRIMARY KEY, ouc_desc varchar(60) NOT NULL);
CREATE TABLE category  (pc_code varchar(10) PRIMARY KEY, pcc_desc varchar(60) NOT NULL);
CREATE TABLE doctor    (do_code varchar(10) PRIMARY KEY, doc_alias varchar(20) NOT NULL, doc_name varchar(60) NOT NULL);
CREATE TABLE customer  (cu_code varchar(10) PRIMARY KEY, cuc_name varchar(60) NOT NULL);
CREATE TABLE ratecat   (rc_code varchar(10) PRIMARY KEY, rcc_desc varchar(60) NOT NULL);
CREATE TABLE package   (pk_code varchar(10) PRIMARY KEY, pkc_desc varchar(60) NOT NULL, pkn_amount numeric(12,2) NOT NULL);
CREATE TABLE roomtype  (rt_code varchar(10) PRIMARY KEY, rtc_desc varchar(60) NOT NULL);
CREATE TABLE policy (
    ins_slno      varchar(20) PRIMARY KEY,
    poc_name      varchar(60) NOT NULL,
    ins_policyno  varchar(30) NOT NULL,
    inc_copaybase char(1) NOT NULL CHECK (inc_copaybase IN ('N', 'G'))   -- co-pay on net or gross
);
CREATE TABLE patient (
    pt_no      varchar(10) PRIMARY KEY,
    sac_alias  varchar(10) NOT NULL,
    ptc_ptname varchar(60) NOT NULL
);
CREATE TABLE admission (
    ip_no      varchar(20) PRIMARY KEY,
    pt_no      varchar(10) NOT NULL REFERENCES patient,
    mh_code    varchar(10) NOT NULL REFERENCES hospital,
    ipd_date   timestamp NOT NULL,
    ipd_disc   timestamp,                        -- discharge; empty while admitted
    do_code    varchar(10) NOT NULL REFERENCES doctor,
    bdc_no     varchar(10) NOT NULL,
    cu_code    varchar(10) NOT NULL REFERENCES customer,
    rc_code    varchar(10) NOT NULL REFERENCES ratecat,
    pk_code    varchar(10) REFERENCES package,
    ins_slno   varchar(20) REFERENCES policy
);
CREATE TABLE service (
    sv_slno       varchar(20) PRIMARY KEY,
    ip_no         varchar(20) NOT NULL REFERENCES admission,
    pc_code       varchar(10) NOT NULL REFERENCES category,
    pd_code       varchar(10) NOT NULL,
    svn_qty       numeric(10,2) NOT NULL,
    svn_rate      numeric(12,2) NOT NULL,
    svn_disper    numeric(6,2) NOT NULL DEFAULT 0,
    svn_disamt    numeric(12,2) NOT NULL DEFAULT 0,
    svn_refnetamt numeric(12,2),
    pdc_hour      varchar(10),
    ip_copayment  numeric(12,2) NOT NULL DEFAULT 0,
    rpc_scheme    char(1) NOT NULL
);
CREATE TABLE visit (
    vs_slno       varchar(20) PRIMARY KEY,
    ip_no         varchar(20) NOT NULL REFERENCES admission,
    vsn_rate      numeric(12,2) NOT NULL,
    vsn_disper    numeric(6,2) NOT NULL DEFAULT 0,
    vsn_disamt    numeric(12,2) NOT NULL DEFAULT 0,
    vsn_copayment numeric(12,2) NOT NULL DEFAULT 0,
    rpc_scheme    char(1) NOT NULL
);
CREATE TABLE surgery (
    sr_slno       varchar(20) PRIMARY KEY,
    ip_no         varchar(20) NOT NULL REFERENCES admission,
    srd_date      timestamp NOT NULL,
    pc_code       varchar(10) NOT NULL REFERENCES category,
    srn_qty       numeric(10,2) NOT NULL,
    srn_rate      numeric(12,2) NOT NULL,
    srn_discount  numeric(12,2) NOT NULL DEFAULT 0,
    rpn_copayment numeric(12,2) NOT NULL DEFAULT 0,
    rpc_scheme    char(1) NOT NULL
);
CREATE TABLE pharmbill (
    bmc_slno     varchar(20) PRIMARY KEY,
    ip_no        varchar(20) NOT NULL REFERENCES admission,
    bm_no        varchar(20) NOT NULL,
    bmd_date     timestamp NOT NULL,
    pc_cntrcode  varchar(10),
    ou_code      varchar(10) NOT NULL REFERENCES outlet,
    do_code      varchar(10) REFERENCES doctor,
    bmn_gramt    numeric(12,2) NOT NULL,
    bmn_disper   numeric(6,2) NOT NULL DEFAULT 0,
    bmn_disamt   numeric(12,2) NOT NULL DEFAULT 0,
    bmn_netamt   numeric(12,2) NOT NULL,
    rpn_totcopayment numeric(12,2) NOT NULL DEFAULT 0,
    rpn_ptpayable numeric(12,2) NOT NULL DEFAULT 0,
    bmn_credit   numeric(12,2) NOT NULL DEFAULT 0,
    noninstax    numeric(12,2) NOT NULL DEFAULT 0,
    noninscess   numeric(12,2) NOT NULL DEFAULT 0,
    instax       numeric(12,2) NOT NULL DEFAULT 0,
    inscess      numeric(12,2) NOT NULL DEFAULT 0,
    noninstaxret numeric(12,2),
    noninscessret numeric(12,2),
    instaxret    numeric(12,2),
    inscessret   numeric(12,2)
);
CREATE TABLE dischargebill (dmc_slno varchar(20) PRIMARY KEY, ip_no varchar(20) NOT NULL REFERENCES admission);
CREATE TABLE labbill (
    bmc_slno     varchar(20) PRIMARY KEY,
    ip_no        varchar(20) NOT NULL REFERENCES admission,
    dmc_slno     varchar(20) NOT NULL REFERENCES dischargebill,
    bm_no        varchar(20) NOT NULL,
    bmd_date     timestamp NOT NULL,
    ou_code      varchar(10) NOT NULL REFERENCES outlet,
    bmn_groamt   numeric(12,2) NOT NULL,
    bmn_disamt   numeric(12,2) NOT NULL DEFAULT 0,
    bmn_refund   numeric(12,2) NOT NULL DEFAULT 0,
    bmn_netamt   numeric(12,2) NOT NULL,
    rpn_totcopayment numeric(12,2) NOT NULL DEFAULT 0,
    rpn_ptpayable numeric(12,2) NOT NULL DEFAULT 0,
    bmn_credit   numeric(12,2) NOT NULL DEFAULT 0,
    bmn_collected numeric(12,2) NOT NULL DEFAULT 0,
    bmc_recedited varchar(60)
);
CREATE TABLE labline (
    bmc_slno     varchar(20) NOT NULL REFERENCES labbill,
    bdn_slno     integer NOT NULL,               -- line order within the bill
    pc_code      varchar(10) NOT NULL REFERENCES category,
    pdc_desc     varchar(60) NOT NULL,
    pdn_qty      numeric(10,2) NOT NULL,
    pdn_rate     numeric(12,2) NOT NULL,
    bmn_disper   numeric(6,2) NOT NULL DEFAULT 0,
    bmn_disamt   numeric(12,2) NOT NULL DEFAULT 0,
    bmn_netamt   numeric(12,2) NOT NULL,
    rpn_copaymentper numeric(6,2) NOT NULL DEFAULT 0,
    rpn_copayment numeric(12,2) NOT NULL DEFAULT 0,
    rpc_scheme   char(1) NOT NULL,
    PRIMARY KEY (bmc_slno, bdn_slno)
);
CREATE TABLE advance (
    ar_no           varchar(20) PRIMARY KEY,
    ip_no           varchar(20) NOT NULL REFERENCES admission,
    ard_date        date NOT NULL,
    arc_type        varchar(20) NOT NULL,
    arn_amount      numeric(12,2) NOT NULL,
    arc_description varchar(100)
);
CREATE TABLE roomstay (
    rm_slno        varchar(20) PRIMARY KEY,
    ip_no          varchar(20) NOT NULL REFERENCES admission,
    bdc_no         varchar(10) NOT NULL,
    rt_code        varchar(10) NOT NULL REFERENCES roomtype,
    rmc_occupby    char(1) NOT NULL CHECK (rmc_occupby IN ('P', 'B')),   -- patient or bystander
    rmd_occupdate  timestamp NOT NULL,
    rmd_relesedate timestamp
);
CREATE TABLE roomrent (
    rm_slno         varchar(20) NOT NULL REFERENCES roomstay,
    pc_code         varchar(10) NOT NULL REFERENCES category,
    rdn_amount      numeric(12,2) NOT NULL,      -- rent a day
    rdn_discountper numeric(6,2) NOT NULL DEFAULT 0,
    rdn_coper       numeric(6,2) NOT NULL DEFAULT 0,
    rpc_scheme      char(1) NOT NULL,
    PRIMARY KEY (rm_slno, pc_code)
);
CREATE TABLE applog (
    apn_slno   serial PRIMARY KEY,
    apc_user   varchar(20) NOT NULL,
    mh_code    varchar(10) NOT NULL,
    bmc_slno   varchar(20) NOT NULL,
    apc_before varchar(20),
    apc_after  varchar(20),
    apd_time   timestamp NOT NULL DEFAULT now()
);
