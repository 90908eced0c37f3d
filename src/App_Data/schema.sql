-- Stock batches per pharmacy outlet, read by PharmacyBLL.GetExpiryMedicine.
CREATE TABLE IF NOT EXISTS stock_batch (
    phcode      varchar(20)  NOT NULL,
    mcc_alias   varchar(20)  NOT NULL,
    itc_desc    varchar(200) NOT NULL,
    itc_batchno varchar(50)  NOT NULL,
    itd_expdate date         NOT NULL,
    itn_qty     integer      NOT NULL,
    puritytype  varchar(20)  NOT NULL,
    suc_name    varchar(200) NOT NULL
);
