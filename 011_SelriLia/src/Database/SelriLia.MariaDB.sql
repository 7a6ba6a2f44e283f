-- Tables that only this program reads, loaded after 015's WindowsApplication1.MariaDB.sql.
-- GSTRate: the rate list that frmBulkITR1 shows on its Validation tab when it opens.
CREATE TABLE IF NOT EXISTS GSTRate (
  MainGoods varchar(200) NULL,
  Nil varchar(50) NULL,
  HSN varchar(50) NULL,
  SlabRate1 varchar(20) NULL,
  SlabRate2 varchar(20) NULL,
  SlabRate3 varchar(20) NULL,
  SlabRate4 varchar(20) NULL
);
