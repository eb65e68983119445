-- Lab result entry :: cytology. The tables the screen reads and writes.

CREATE TABLE patient (
    ptn_no varchar(20) PRIMARY KEY,
    ptn_name varchar(100) NOT NULL,
    ptn_sex varchar(1) NOT NULL DEFAULT 'O',   -- M, F, T or O
    ptn_yearage integer,
    ptn_monthage integer,
    ptn_dayage integer
);

CREATE TABLE doctor (
    doc_code varchar(20) PRIMARY KEY,
    doc_name varchar(100) NOT NULL
);

CREATE TABLE hospital (
    hos_code varchar(20) PRIMARY KEY,
    hos_name varchar(100) NOT NULL
);

CREATE TABLE billmaster (
    bmc_slno varchar(20) PRIMARY KEY,
    bm_no varchar(20) NOT NULL,
    bmc_ipop varchar(1) NOT NULL DEFAULT 'O',  -- I inpatient, O outpatient
    ho_code varchar(20) NOT NULL,
    hos_code varchar(20) REFERENCES hospital,
    ptn_no varchar(20) NOT NULL REFERENCES patient,
    doc_code varchar(20) REFERENCES doctor
);

-- One line per test of a bill.
CREATE TABLE testresult (
    bmc_slno varchar(20) NOT NULL REFERENCES billmaster,
    bmc_cnt varchar(20) NOT NULL,
    pd_code varchar(20) NOT NULL,
    tsc_pdcodesub varchar(20) NOT NULL,
    lb_code varchar(20) NOT NULL,
    pdc_testreptype varchar(1) NOT NULL DEFAULT 'T',
    pg_code varchar(20),
    smc_slno varchar(20),
    tsc_samplenum varchar(20),
    tsc_worknum varchar(20),
    tsc_status varchar(1) NOT NULL DEFAULT 'N',     -- N not entered, P provisional, E entered, V verified
    tsc_resulthide varchar(1) NOT NULL DEFAULT 'N',
    tsc_printed varchar(1) NOT NULL DEFAULT 'N',    -- B blocked from print
    PRIMARY KEY (bmc_slno, bmc_cnt, pd_code, tsc_pdcodesub)
);

CREATE TABLE cytologyresult (
    cyc_slno serial PRIMARY KEY,
    bmc_slno varchar(20) NOT NULL,
    bmc_cnt varchar(20) NOT NULL,
    pd_code varchar(20) NOT NULL,
    tsc_pdcodesub varchar(20) NOT NULL,
    cyc_done varchar(20) NOT NULL,
    cyc_epith_cell_abnormal varchar(1) NOT NULL DEFAULT 'N',
    cyc_asc varchar(1) NOT NULL DEFAULT 'N',
    cyc_asc_us varchar(1) NOT NULL DEFAULT 'N',
    cyc_asc_h varchar(1) NOT NULL DEFAULT 'N',
    cyc_lsil varchar(1) NOT NULL DEFAULT 'N',
    cyc_lsil_cini varchar(1) NOT NULL DEFAULT 'N',
    cyc_hsil varchar(1) NOT NULL DEFAULT 'N',
    cyc_hsil_encompass varchar(1) NOT NULL DEFAULT 'N',
    cyc_hsil_invasion varchar(1) NOT NULL DEFAULT 'N',
    cyc_carcinoma varchar(1) NOT NULL DEFAULT 'N',
    cyc_nos varchar(1) NOT NULL DEFAULT 'N',
    cyc_nos_endocervical varchar(1) NOT NULL DEFAULT 'N',
    cyc_nos_endometrial varchar(1) NOT NULL DEFAULT 'N',
    cyc_nos_glandular varchar(1) NOT NULL DEFAULT 'N',
    cyc_neoplast varchar(1) NOT NULL DEFAULT 'N',
    cyc_neoplast_cervical varchar(1) NOT NULL DEFAULT 'N',
    cyc_neoplast_glandular varchar(1) NOT NULL DEFAULT 'N',
    cyc_ais varchar(1) NOT NULL DEFAULT 'N',
    cyc_adeno_carci varchar(1) NOT NULL DEFAULT 'N',
    cyc_adeno_carci_cervical varchar(1) NOT NULL DEFAULT 'N',
    cyc_adeno_carci_metrial varchar(1) NOT NULL DEFAULT 'N',
    cyc_adeno_carci_other varchar(1) NOT NULL DEFAULT 'N',
    cyc_neoplasm varchar(1) NOT NULL DEFAULT 'N',
    cyc_intraepith varchar(1) NOT NULL DEFAULT 'N',
    cyc_org_trichomonas varchar(1) NOT NULL DEFAULT 'N',
    cyc_org_candida varchar(1) NOT NULL DEFAULT 'N',
    cyc_org_actinomyces varchar(1) NOT NULL DEFAULT 'N',
    cyc_org_flora varchar(1) NOT NULL DEFAULT 'N',
    cyc_org_herpes varchar(1) NOT NULL DEFAULT 'N',
    cyc_reactive varchar(1) NOT NULL DEFAULT 'N',
    cyc_inflamation varchar(1) NOT NULL DEFAULT 'N',
    cyc_radiation varchar(1) NOT NULL DEFAULT 'N',
    cyc_iucd varchar(1) NOT NULL DEFAULT 'N',
    cyc_atrophy varchar(1) NOT NULL DEFAULT 'N',
    cyc_hysterectomy varchar(1) NOT NULL DEFAULT 'N',
    cyc_cat_diagnosis varchar(1) NOT NULL DEFAULT 'N',
    cyc_cat_diagnosis_eca varchar(1) NOT NULL DEFAULT 'N',
    cyc_cat_diagnosis_other varchar(1) NOT NULL DEFAULT 'N',
    cyc_spc_adequacy_sat varchar(1) NOT NULL DEFAULT 'N',
    cyc_spc_adequacy_unsat varchar(1) NOT NULL DEFAULT 'N',
    cyc_spc_adequacy_csmear varchar(1) NOT NULL DEFAULT 'N',
    cyc_spc_adequacy_lbsmear varchar(1) NOT NULL DEFAULT 'N',
    cyc_clinical varchar(2000),
    cyc_specimen varchar(2000),
    cyc_recommend varchar(2000),
    cyc_entrydate timestamp NOT NULL,
    cyc_user varchar(20) NOT NULL,
    hos_code varchar(20),
    ou_code varchar(20),
    FOREIGN KEY (bmc_slno, bmc_cnt, pd_code, tsc_pdcodesub) REFERENCES testresult
);

CREATE TABLE labtechnician (
    lt_code varchar(20) PRIMARY KEY,
    ltc_desc varchar(100) NOT NULL,
    ltc_usercode varchar(20)
);

-- The rights (menu ids) a user holds in a module at a head office.
CREATE TABLE usermenu (
    ho_code varchar(20) NOT NULL,
    user_code varchar(20) NOT NULL,
    cmenu_module varchar(10) NOT NULL,
    cmenu_uniqueid varchar(50) NOT NULL,
    PRIMARY KEY (ho_code, user_code, cmenu_module, cmenu_uniqueid)
);

CREATE TABLE labparameter (
    ho_code varchar(20) NOT NULL,
    lb_code varchar(20) NOT NULL,
    lp_worklistrequired varchar(1) NOT NULL DEFAULT 'N',
    lp_samplerequired varchar(1) NOT NULL DEFAULT 'Y',
    PRIMARY KEY (ho_code, lb_code)
);
