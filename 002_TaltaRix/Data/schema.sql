-- Database schema for the MySQL branch of TaltaRix (myDatabasetype = 2), MariaDB 10.11.
-- Every table and view that the program's SQL, grids and reports read or write, with the
-- columns they use. The code spells some names in several cases (POhead/Pohead ...): the
-- server runs with lower_case_table_names=1 (see start-mariadb.sh).
-- Plain form: no keys; text columns default to '' and numbers to 0 so rows written by
-- one form read back without NULLs in the others. Dates are DATETIME, times ("HH:mm:ss")
-- are text, as myModule.CheckDate/Timenow write them. Thai text: utf8mb4.
-- Load into the program's database: mariadb taltarix < schema.sql (safe to run again).

SET NAMES utf8mb4;

CREATE TABLE IF NOT EXISTS Adjustdetail (
  Docno        VARCHAR(50) DEFAULT '',
  Item         INT DEFAULT 0,
  Refdoc       VARCHAR(50) DEFAULT '',
  RefID        INT DEFAULT 0,
  Causecode    VARCHAR(50) DEFAULT '',
  JobNo        VARCHAR(50) DEFAULT '',
  Stcode       VARCHAR(50) DEFAULT '',
  Stdes        VARCHAR(150) DEFAULT '',
  Stitem       INT DEFAULT 0,
  Stcount      VARCHAR(150) DEFAULT '',
  Locationmain VARCHAR(50) DEFAULT '',
  Stcut        DECIMAL(18,4) DEFAULT 0,
  Layer        VARCHAR(50) DEFAULT '',
  Box          VARCHAR(50) DEFAULT '',
  Channel      VARCHAR(50) DEFAULT '',
  Cuttype      VARCHAR(20) DEFAULT '',
  Costtype     VARCHAR(20) DEFAULT '',
  SNtype       VARCHAR(1) DEFAULT '',
  SN           VARCHAR(50) DEFAULT '',
  Quan         DECIMAL(18,4) DEFAULT 0,
  Addquan      DECIMAL(18,4) DEFAULT 0,
  Cost         DECIMAL(18,4) DEFAULT 0,
  Price        DECIMAL(18,4) DEFAULT 0,
  Sumcost      DECIMAL(18,4) DEFAULT 0,
  Sumprice     DECIMAL(18,4) DEFAULT 0
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Adjusthead (
  Docno      VARCHAR(50) DEFAULT '',
  Days       DATETIME NULL,
  Times      VARCHAR(10) DEFAULT '',
  Keeptype   VARCHAR(20) DEFAULT '',
  Personcode VARCHAR(50) DEFAULT '',
  Personname VARCHAR(150) DEFAULT '',
  Carcode    VARCHAR(50) DEFAULT '',
  Carregno   VARCHAR(50) DEFAULT '',
  Totalcost  DECIMAL(18,2) DEFAULT 0,
  Comments   TEXT DEFAULT '',
  Usercode   VARCHAR(50) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Apcode (
  Apcode        VARCHAR(50) DEFAULT '',
  Aptitle       VARCHAR(150) DEFAULT '',
  Apname        VARCHAR(150) DEFAULT '',
  Apcallname    VARCHAR(150) DEFAULT '',
  Aptype        VARCHAR(20) DEFAULT '',
  Apgroupcode   VARCHAR(50) DEFAULT '',
  Apaddr1       VARCHAR(150) DEFAULT '',
  Apaddr2       VARCHAR(150) DEFAULT '',
  Apdocaddr1    VARCHAR(150) DEFAULT '',
  Apdocaddr2    VARCHAR(150) DEFAULT '',
  Apemail       VARCHAR(150) DEFAULT '',
  Apwebsite     VARCHAR(150) DEFAULT '',
  Apbirthday    VARCHAR(50) DEFAULT '',
  Apsex         VARCHAR(20) DEFAULT '',
  Aplevel       VARCHAR(20) DEFAULT '',
  Apcreditmoney DECIMAL(18,2) DEFAULT 0,
  Apcreditday   INT DEFAULT 0,
  Apcomments    TEXT DEFAULT '',
  Latitude      VARCHAR(50) DEFAULT '',
  Longitude     VARCHAR(50) DEFAULT '',
  Aptaxid       VARCHAR(50) DEFAULT '',
  Apbranchcode  VARCHAR(50) DEFAULT '',
  Appicture     LONGBLOB NULL
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Apcontact (
  Apcode            VARCHAR(50) DEFAULT '',
  Apcontacttitle    VARCHAR(150) DEFAULT '',
  Apcontactname     VARCHAR(150) DEFAULT '',
  Apcontactposition VARCHAR(150) DEFAULT '',
  Apcontactbirthday VARCHAR(50) DEFAULT '',
  Apcontacttel      VARCHAR(50) DEFAULT '',
  Apcontactemail    VARCHAR(150) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Apgroupcode (
  Apgroupcode VARCHAR(50) DEFAULT '',
  Apgroupdes  VARCHAR(150) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Apphone (
  Apcode      VARCHAR(50) DEFAULT '',
  Apphonetype VARCHAR(20) DEFAULT '',
  Apphoneno   VARCHAR(50) DEFAULT '',
  Apphoneext  VARCHAR(50) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Arcode (
  Arcode        VARCHAR(50) DEFAULT '',
  Artitle       VARCHAR(150) DEFAULT '',
  Arname        VARCHAR(150) DEFAULT '',
  Arcallname    VARCHAR(150) DEFAULT '',
  Artype        VARCHAR(20) DEFAULT '',
  Argroupcode   VARCHAR(50) DEFAULT '',
  Araddr1       VARCHAR(150) DEFAULT '',
  Araddr2       VARCHAR(150) DEFAULT '',
  Ardocaddr1    VARCHAR(150) DEFAULT '',
  Ardocaddr2    VARCHAR(150) DEFAULT '',
  Aremail       VARCHAR(150) DEFAULT '',
  Arwebsite     VARCHAR(150) DEFAULT '',
  Arbirthday    VARCHAR(50) DEFAULT '',
  Arsex         VARCHAR(20) DEFAULT '',
  Arlevel       VARCHAR(20) DEFAULT '',
  Arpricetype   VARCHAR(20) DEFAULT '',
  Arcreditmoney DECIMAL(18,2) DEFAULT 0,
  Arcreditday   INT DEFAULT 0,
  Arcomments    TEXT DEFAULT '',
  Latitude      VARCHAR(50) DEFAULT '',
  Longitude     VARCHAR(50) DEFAULT '',
  Artaxid       VARCHAR(50) DEFAULT '',
  Arbranchcode  VARCHAR(50) DEFAULT '',
  Arpicture     LONGBLOB NULL
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Arcontact (
  Arcode            VARCHAR(50) DEFAULT '',
  Arcontacttitle    VARCHAR(150) DEFAULT '',
  Arcontactname     VARCHAR(150) DEFAULT '',
  Arcontactposition VARCHAR(150) DEFAULT '',
  Arcontactbirthday VARCHAR(50) DEFAULT '',
  Arcontacttel      VARCHAR(50) DEFAULT '',
  Arcontactemail    VARCHAR(150) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Argroupcode (
  Argroupcode VARCHAR(50) DEFAULT '',
  Argroupdes  VARCHAR(150) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Arphone (
  Arcode      VARCHAR(50) DEFAULT '',
  Arphonetype VARCHAR(20) DEFAULT '',
  Arphoneno   VARCHAR(50) DEFAULT '',
  Arphoneext  VARCHAR(50) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Box (
  Box VARCHAR(50) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Brandcode (
  Brandcode VARCHAR(50) DEFAULT '',
  Branddes  VARCHAR(150) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Callingdetail (
  Docno               VARCHAR(50) DEFAULT '',
  Machinelocationcode VARCHAR(50) DEFAULT '',
  JobNo               VARCHAR(50) DEFAULT '',
  Arcode              VARCHAR(50) DEFAULT '',
  Arname              VARCHAR(150) DEFAULT '',
  Artel               VARCHAR(50) DEFAULT '',
  Arfax               VARCHAR(50) DEFAULT '',
  Armobile            VARCHAR(50) DEFAULT '',
  Aremail             VARCHAR(150) DEFAULT '',
  Pdcode              VARCHAR(50) DEFAULT '',
  Brandcode           VARCHAR(50) DEFAULT '',
  Pdclass             VARCHAR(150) DEFAULT '',
  Machineno           VARCHAR(50) DEFAULT '',
  Currstatus          VARCHAR(20) DEFAULT '',
  Callresult          TEXT DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Callinghead (
  Docno      VARCHAR(50) DEFAULT '',
  Days       DATETIME NULL,
  Times      VARCHAR(10) DEFAULT '',
  Personcode VARCHAR(50) DEFAULT '',
  Personname VARCHAR(150) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Camebackdetail (
  Docno        VARCHAR(50) DEFAULT '',
  Item         INT DEFAULT 0,
  JobNo        VARCHAR(50) DEFAULT '',
  Stcode       VARCHAR(50) DEFAULT '',
  Stdes        VARCHAR(150) DEFAULT '',
  Stitem       INT DEFAULT 0,
  Stcount      VARCHAR(150) DEFAULT '',
  Locationmain VARCHAR(50) DEFAULT '',
  Stcut        DECIMAL(18,4) DEFAULT 0,
  Layer        VARCHAR(50) DEFAULT '',
  Box          VARCHAR(50) DEFAULT '',
  Channel      VARCHAR(50) DEFAULT '',
  Cuttype      VARCHAR(20) DEFAULT '',
  Costtype     VARCHAR(20) DEFAULT '',
  SNtype       VARCHAR(1) DEFAULT '',
  SN           VARCHAR(50) DEFAULT '',
  Quan         DECIMAL(18,4) DEFAULT 0,
  Addquan      DECIMAL(18,4) DEFAULT 0,
  Cost         DECIMAL(18,4) DEFAULT 0,
  Sumcost      DECIMAL(18,4) DEFAULT 0
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Camebackhead (
  Docno       VARCHAR(50) DEFAULT '',
  Days        DATETIME NULL,
  Times       VARCHAR(10) DEFAULT '',
  Refdoc      VARCHAR(50) DEFAULT '',
  Apcode      VARCHAR(50) DEFAULT '',
  Aptitle     VARCHAR(150) DEFAULT '',
  Apname      VARCHAR(150) DEFAULT '',
  Apaddr1     VARCHAR(150) DEFAULT '',
  Apaddr2     VARCHAR(150) DEFAULT '',
  Aptel       VARCHAR(50) DEFAULT '',
  Apfax       VARCHAR(50) DEFAULT '',
  Dateline    DATETIME NULL,
  Personcode  VARCHAR(50) DEFAULT '',
  Persontitle VARCHAR(150) DEFAULT '',
  Personname  VARCHAR(150) DEFAULT '',
  Totalcost   DECIMAL(18,2) DEFAULT 0,
  Comments    TEXT DEFAULT '',
  Usercode    VARCHAR(50) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Camedetail (
  Docno        VARCHAR(50) DEFAULT '',
  Item         INT DEFAULT 0,
  JobNo        VARCHAR(50) DEFAULT '',
  Stcode       VARCHAR(50) DEFAULT '',
  Stdes        VARCHAR(150) DEFAULT '',
  Stitem       INT DEFAULT 0,
  Stcount      VARCHAR(150) DEFAULT '',
  Locationmain VARCHAR(50) DEFAULT '',
  Stcut        DECIMAL(18,4) DEFAULT 0,
  Layer        VARCHAR(50) DEFAULT '',
  Box          VARCHAR(50) DEFAULT '',
  Channel      VARCHAR(50) DEFAULT '',
  Cuttype      VARCHAR(20) DEFAULT '',
  Costtype     VARCHAR(20) DEFAULT '',
  SNtype       VARCHAR(1) DEFAULT '',
  SN           VARCHAR(50) DEFAULT '',
  Quan         DECIMAL(18,4) DEFAULT 0,
  Cutquan      DECIMAL(18,4) DEFAULT 0,
  Cost         DECIMAL(18,4) DEFAULT 0,
  Sumcost      DECIMAL(18,4) DEFAULT 0,
  Camestatus   VARCHAR(20) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Camehead (
  Docno       VARCHAR(50) DEFAULT '',
  Days        DATETIME NULL,
  Times       VARCHAR(10) DEFAULT '',
  Apcode      VARCHAR(50) DEFAULT '',
  Aptitle     VARCHAR(150) DEFAULT '',
  Apname      VARCHAR(150) DEFAULT '',
  Apaddr1     VARCHAR(150) DEFAULT '',
  Apaddr2     VARCHAR(150) DEFAULT '',
  Aptel       VARCHAR(50) DEFAULT '',
  Apfax       VARCHAR(50) DEFAULT '',
  Comments    TEXT DEFAULT '',
  Dateline    DATETIME NULL,
  Personcode  VARCHAR(50) DEFAULT '',
  Personname  VARCHAR(150) DEFAULT '',
  Persontitle VARCHAR(150) DEFAULT '',
  Totalcost   DECIMAL(18,2) DEFAULT 0,
  Usercode    VARCHAR(50) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Cancelcode (
  Cancelcode VARCHAR(50) DEFAULT '',
  Canceldes1 TEXT DEFAULT '',
  Canceldes2 TEXT DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Canceljob (
  Docno               VARCHAR(50) DEFAULT '',
  Days                DATETIME NULL,
  Times               VARCHAR(10) DEFAULT '',
  Jobstatus           VARCHAR(20) DEFAULT '',
  Jobdescript         TEXT DEFAULT '',
  Machinelocationcode VARCHAR(50) DEFAULT '',
  Machinelocationdes  VARCHAR(150) DEFAULT '',
  Cancelcode          VARCHAR(50) DEFAULT '',
  Canceldes1          TEXT DEFAULT '',
  Canceldes2          TEXT DEFAULT '',
  Comments            TEXT DEFAULT '',
  JobNo               VARCHAR(50) DEFAULT '',
  Servicetype         VARCHAR(20) DEFAULT '',
  Arcode              VARCHAR(50) DEFAULT '',
  Artitle             VARCHAR(150) DEFAULT '',
  Arname              VARCHAR(150) DEFAULT '',
  Araddr1             VARCHAR(150) DEFAULT '',
  Araddr2             VARCHAR(150) DEFAULT '',
  Artel               VARCHAR(50) DEFAULT '',
  Arfax               VARCHAR(50) DEFAULT '',
  Armobile            VARCHAR(50) DEFAULT '',
  Pdcode              VARCHAR(50) DEFAULT '',
  Brandcode           VARCHAR(50) DEFAULT '',
  Pdclass             VARCHAR(150) DEFAULT '',
  Machineno           VARCHAR(50) DEFAULT '',
  Errorcode           VARCHAR(50) DEFAULT '',
  Errdes1             TEXT DEFAULT '',
  Errdes2             TEXT DEFAULT '',
  Errdes3             TEXT DEFAULT '',
  Errdes4             TEXT DEFAULT '',
  Accessory1          TEXT DEFAULT '',
  Accessory2          TEXT DEFAULT '',
  MachineENV1         TEXT DEFAULT '',
  MachineENV2         TEXT DEFAULT '',
  Personcode          VARCHAR(50) DEFAULT '',
  Personname          VARCHAR(150) DEFAULT '',
  Customerpickup      VARCHAR(150) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Carcode (
  Carcode  VARCHAR(50) DEFAULT '',
  Carbrand VARCHAR(150) DEFAULT '',
  Carclass VARCHAR(150) DEFAULT '',
  Carmodel VARCHAR(150) DEFAULT '',
  Carcolor VARCHAR(150) DEFAULT '',
  Carregno VARCHAR(50) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Channel (
  Channel VARCHAR(50) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Company (
  Companyname          VARCHAR(150) DEFAULT '',
  CompanySname         VARCHAR(150) DEFAULT '',
  CompanyBranchcode    VARCHAR(50) DEFAULT '',
  Companyaddr1         VARCHAR(150) DEFAULT '',
  Companyaddr2         VARCHAR(150) DEFAULT '',
  Companytel           VARCHAR(50) DEFAULT '',
  Companyfax           VARCHAR(50) DEFAULT '',
  Companytax           VARCHAR(50) DEFAULT '',
  Companyreg           VARCHAR(150) DEFAULT '',
  Companymail          VARCHAR(150) DEFAULT '',
  Companyweb           VARCHAR(150) DEFAULT '',
  Taxrate              DECIMAL(18,2) DEFAULT 0,
  Runningdoc           VARCHAR(1) DEFAULT '',
  Runningdigit         VARCHAR(20) DEFAULT '',
  ClearText            VARCHAR(1) DEFAULT '',
  Settax               VARCHAR(20) DEFAULT '',
  Datebegin            DATETIME NULL,
  Printbilltype        VARCHAR(20) DEFAULT '',
  Printservicebilltype VARCHAR(20) DEFAULT '',
  Setbarcode           VARCHAR(1) DEFAULT '',
  Cashdrawer           VARCHAR(1) DEFAULT '',
  Comportno            VARCHAR(50) DEFAULT '',
  Seekauto             VARCHAR(1) DEFAULT '',
  Logclear             INT DEFAULT 0,
  Jobprocess           VARCHAR(1) DEFAULT '',
  Billtaxfile          VARCHAR(150) DEFAULT '',
  Billtmpfile          VARCHAR(150) DEFAULT '',
  Servicetaxfile       VARCHAR(150) DEFAULT '',
  Servicetmpfile       VARCHAR(150) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Docno (
  Adjustdocref      VARCHAR(50) DEFAULT '',
  Adjustdocrun      INT DEFAULT 0,
  Analysisdocref    VARCHAR(50) DEFAULT '',
  Analysisdocrun    INT DEFAULT 0,
  Apdocref          VARCHAR(50) DEFAULT '',
  Apdocrun          INT DEFAULT 0,
  Ardocref          VARCHAR(50) DEFAULT '',
  Ardocrun          INT DEFAULT 0,
  Calldocref        VARCHAR(50) DEFAULT '',
  Calldocrun        INT DEFAULT 0,
  Camebackdocref    VARCHAR(50) DEFAULT '',
  Camebackdocrun    INT DEFAULT 0,
  Camedocref        VARCHAR(50) DEFAULT '',
  Camedocrun        INT DEFAULT 0,
  Canceljobdocref   VARCHAR(50) DEFAULT '',
  Canceljobdocrun   INT DEFAULT 0,
  Cardnoref         VARCHAR(50) DEFAULT '',
  Cardnorun         INT DEFAULT 0,
  EAdocref          VARCHAR(50) DEFAULT '',
  EAdocrun          INT DEFAULT 0,
  Jobnodocref       VARCHAR(50) DEFAULT '',
  Jobnodocrun       INT DEFAULT 0,
  Opendocref        VARCHAR(50) DEFAULT '',
  Opendocrun        INT DEFAULT 0,
  Opentooldocref    VARCHAR(50) DEFAULT '',
  Opentooldocrun    INT DEFAULT 0,
  PDdocref          VARCHAR(50) DEFAULT '',
  PDdocrun          INT DEFAULT 0,
  Personcoderef     VARCHAR(50) DEFAULT '',
  Personcoderun     INT DEFAULT 0,
  Podocref          VARCHAR(50) DEFAULT '',
  Podocrun          INT DEFAULT 0,
  Presaledocref     VARCHAR(50) DEFAULT '',
  Presaledocrun     INT DEFAULT 0,
  RCdocref          VARCHAR(50) DEFAULT '',
  RCdocrun          INT DEFAULT 0,
  Recvdocref        VARCHAR(50) DEFAULT '',
  Recvdocrun        INT DEFAULT 0,
  Recvtooldocref    VARCHAR(50) DEFAULT '',
  Recvtooldocrun    INT DEFAULT 0,
  Returntooldocref  VARCHAR(50) DEFAULT '',
  Returntooldocrun  INT DEFAULT 0,
  Saledocref        VARCHAR(50) DEFAULT '',
  Saledocrun        INT DEFAULT 0,
  Servicedocref     VARCHAR(50) DEFAULT '',
  Servicedocrun     INT DEFAULT 0,
  Servicetaxdocref  VARCHAR(50) DEFAULT '',
  Servicetaxdocrun  INT DEFAULT 0,
  Servicetempdocref VARCHAR(50) DEFAULT '',
  Servicetempdocrun INT DEFAULT 0,
  Stcoderef         VARCHAR(50) DEFAULT '',
  Stcoderun         INT DEFAULT 0,
  Taxdocref         VARCHAR(50) DEFAULT '',
  Taxdocrun         INT DEFAULT 0,
  Tempdocref        VARCHAR(50) DEFAULT '',
  Tempdocrun        INT DEFAULT 0,
  Toolcoderef       VARCHAR(50) DEFAULT '',
  Toolcoderun       INT DEFAULT 0
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS EAdetail (
  Docno               VARCHAR(50) DEFAULT '',
  Machinelocationcode VARCHAR(50) DEFAULT '',
  JobNo               VARCHAR(50) DEFAULT '',
  Arcode              VARCHAR(50) DEFAULT '',
  Arname              VARCHAR(150) DEFAULT '',
  Artel               VARCHAR(50) DEFAULT '',
  Arfax               VARCHAR(50) DEFAULT '',
  Armobile            VARCHAR(50) DEFAULT '',
  Aremail             VARCHAR(150) DEFAULT '',
  Pdcode              VARCHAR(50) DEFAULT '',
  Brandcode           VARCHAR(50) DEFAULT '',
  Pdclass             VARCHAR(150) DEFAULT '',
  Machineno           VARCHAR(50) DEFAULT '',
  Currstatus          VARCHAR(20) DEFAULT '',
  Comments            TEXT DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS EAhead (
  Docno      VARCHAR(50) DEFAULT '',
  Days       DATETIME NULL,
  Times      VARCHAR(10) DEFAULT '',
  Personcode VARCHAR(50) DEFAULT '',
  Personname VARCHAR(150) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Errorcode (
  Errorcode  VARCHAR(50) DEFAULT '',
  Errdes1    TEXT DEFAULT '',
  Errdes2    TEXT DEFAULT '',
  Errdes3    TEXT DEFAULT '',
  Errdes4    TEXT DEFAULT '',
  Repairdes1 TEXT DEFAULT '',
  Repairdes2 TEXT DEFAULT '',
  Repairdes3 TEXT DEFAULT '',
  Repairdes4 TEXT DEFAULT '',
  Repairdes5 TEXT DEFAULT '',
  Brandcode  VARCHAR(50) DEFAULT '',
  Branddes   VARCHAR(150) DEFAULT '',
  Pdcode     VARCHAR(50) DEFAULT '',
  Pddes      VARCHAR(150) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Formlist (
  Formname   VARCHAR(50) DEFAULT '',
  FormtextTH VARCHAR(150) DEFAULT '',
  FormtextEN VARCHAR(150) DEFAULT '',
  FormtextOT VARCHAR(150) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Jobbilldetail (
  Docno             VARCHAR(50) DEFAULT '',
  Item              INT DEFAULT 0,
  Stcode            VARCHAR(50) DEFAULT '',
  Stdes             VARCHAR(150) DEFAULT '',
  Stitem            INT DEFAULT 0,
  Stcount           VARCHAR(150) DEFAULT '',
  Locationmain      VARCHAR(50) DEFAULT '',
  Stcut             DECIMAL(18,4) DEFAULT 0,
  Layer             VARCHAR(50) DEFAULT '',
  Box               VARCHAR(50) DEFAULT '',
  Channel           VARCHAR(50) DEFAULT '',
  Cuttype           VARCHAR(20) DEFAULT '',
  Costtype          VARCHAR(20) DEFAULT '',
  SNtype            VARCHAR(1) DEFAULT '',
  SN                VARCHAR(50) DEFAULT '',
  Quan              DECIMAL(18,4) DEFAULT 0,
  Cutquan           DECIMAL(18,4) DEFAULT 0,
  Cost              DECIMAL(18,4) DEFAULT 0,
  Price             DECIMAL(18,4) DEFAULT 0,
  Sumcost           DECIMAL(18,4) DEFAULT 0,
  Sumprice          DECIMAL(18,4) DEFAULT 0,
  Reduceitempercent DECIMAL(18,2) DEFAULT 0,
  Reduceitem        DECIMAL(18,2) DEFAULT 0,
  Amount            DECIMAL(18,2) DEFAULT 0,
  Sttype            VARCHAR(20) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Jobbillhead (
  Docno               VARCHAR(50) DEFAULT '',
  Days                DATETIME NULL,
  Times               VARCHAR(10) DEFAULT '',
  JobNo               VARCHAR(50) DEFAULT '',
  Servicetype         VARCHAR(20) DEFAULT '',
  Arcode              VARCHAR(50) DEFAULT '',
  Artitle             VARCHAR(150) DEFAULT '',
  Arname              VARCHAR(150) DEFAULT '',
  Araddr1             VARCHAR(150) DEFAULT '',
  Araddr2             VARCHAR(150) DEFAULT '',
  Artel               VARCHAR(50) DEFAULT '',
  Arfax               VARCHAR(50) DEFAULT '',
  Armobile            VARCHAR(50) DEFAULT '',
  Aremail             VARCHAR(150) DEFAULT '',
  Arwebsite           VARCHAR(150) DEFAULT '',
  Artaxid             VARCHAR(50) DEFAULT '',
  Arbranchcode        VARCHAR(50) DEFAULT '',
  Arpricetype         VARCHAR(20) DEFAULT '',
  Pdcode              VARCHAR(50) DEFAULT '',
  Brandcode           VARCHAR(50) DEFAULT '',
  Pdclass             VARCHAR(150) DEFAULT '',
  Machineno           VARCHAR(50) DEFAULT '',
  Errorcode           VARCHAR(50) DEFAULT '',
  Errdes1             TEXT DEFAULT '',
  Errdes2             TEXT DEFAULT '',
  Errdes3             TEXT DEFAULT '',
  Errdes4             TEXT DEFAULT '',
  Accessory1          TEXT DEFAULT '',
  Accessory2          TEXT DEFAULT '',
  MachineENV1         TEXT DEFAULT '',
  MachineENV2         TEXT DEFAULT '',
  Warrantytype        VARCHAR(20) DEFAULT '',
  Warrantycardno      VARCHAR(50) DEFAULT '',
  Warrantyexp         VARCHAR(50) DEFAULT '',
  Transferjobno       VARCHAR(50) DEFAULT '',
  Jobtype             VARCHAR(20) DEFAULT '',
  Paytype             VARCHAR(20) DEFAULT '',
  Machinelocationcode VARCHAR(50) DEFAULT '',
  Machinelocationdes  VARCHAR(150) DEFAULT '',
  Taxtype             VARCHAR(20) DEFAULT '',
  Saletype            VARCHAR(20) DEFAULT '',
  Dateline            DATETIME NULL,
  Sendday             DATETIME NULL,
  Servicetaxdoc       VARCHAR(50) DEFAULT '',
  Taxrate             DECIMAL(18,2) DEFAULT 0,
  Totalprice          DECIMAL(18,2) DEFAULT 0,
  Totalreduceitem     DECIMAL(18,2) DEFAULT 0,
  Totalamount         DECIMAL(18,2) DEFAULT 0,
  Reducepercent       DECIMAL(18,2) DEFAULT 0,
  Totalreduce         DECIMAL(18,2) DEFAULT 0,
  Totalall            DECIMAL(18,2) DEFAULT 0,
  Totalcost           DECIMAL(18,2) DEFAULT 0,
  Totaltrade          DECIMAL(18,2) DEFAULT 0,
  Totaltax            DECIMAL(18,2) DEFAULT 0,
  Comments            TEXT DEFAULT '',
  Usercode            VARCHAR(50) DEFAULT '',
  Salestatus          VARCHAR(20) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Jobbillpay (
  Docno     VARCHAR(50) DEFAULT '',
  Item      INT DEFAULT 0,
  Paytype   VARCHAR(20) DEFAULT '',
  Part      VARCHAR(50) DEFAULT '',
  Accnumber VARCHAR(50) DEFAULT '',
  Accdays   VARCHAR(50) DEFAULT '',
  Paymoney  DECIMAL(18,2) DEFAULT 0
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Jobdetail (
  Docno             VARCHAR(50) DEFAULT '',
  Item              INT DEFAULT 0,
  Stcode            VARCHAR(50) DEFAULT '',
  Stdes             VARCHAR(150) DEFAULT '',
  Stitem            INT DEFAULT 0,
  Stcount           VARCHAR(150) DEFAULT '',
  Locationmain      VARCHAR(50) DEFAULT '',
  Stcut             DECIMAL(18,4) DEFAULT 0,
  Layer             VARCHAR(50) DEFAULT '',
  Box               VARCHAR(50) DEFAULT '',
  Channel           VARCHAR(50) DEFAULT '',
  Cuttype           VARCHAR(20) DEFAULT '',
  Costtype          VARCHAR(20) DEFAULT '',
  SNtype            VARCHAR(1) DEFAULT '',
  SN                VARCHAR(50) DEFAULT '',
  Quan              DECIMAL(18,4) DEFAULT 0,
  Cutquan           DECIMAL(18,4) DEFAULT 0,
  Cost              DECIMAL(18,4) DEFAULT 0,
  Price             DECIMAL(18,4) DEFAULT 0,
  Sumcost           DECIMAL(18,4) DEFAULT 0,
  Sumprice          DECIMAL(18,4) DEFAULT 0,
  Reduceitempercent DECIMAL(18,2) DEFAULT 0,
  Reduceitem        DECIMAL(18,2) DEFAULT 0,
  Amount            DECIMAL(18,2) DEFAULT 0,
  Sttype            VARCHAR(20) DEFAULT '',
  Docref            VARCHAR(50) DEFAULT '',
  Docrefno          VARCHAR(50) DEFAULT '',
  Repairposition    VARCHAR(150) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Jobdoclink (
  Docno           VARCHAR(50) DEFAULT '',
  Joblinkitem     INT DEFAULT 0,
  Joblinkdes      TEXT DEFAULT '',
  Joblinkfilepath TEXT DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Jobhead (
  Docno           VARCHAR(50) DEFAULT '',
  Days            DATETIME NULL,
  Times           VARCHAR(10) DEFAULT '',
  Servicetype     VARCHAR(20) DEFAULT '',
  Arcode          VARCHAR(50) DEFAULT '',
  Artitle         VARCHAR(150) DEFAULT '',
  Arname          VARCHAR(150) DEFAULT '',
  Araddr1         VARCHAR(150) DEFAULT '',
  Araddr2         VARCHAR(150) DEFAULT '',
  Artel           VARCHAR(50) DEFAULT '',
  Arfax           VARCHAR(50) DEFAULT '',
  Armobile        VARCHAR(50) DEFAULT '',
  Aremail         VARCHAR(150) DEFAULT '',
  Arwebsite       VARCHAR(150) DEFAULT '',
  Artaxid         VARCHAR(50) DEFAULT '',
  Arbranchcode    VARCHAR(50) DEFAULT '',
  Arpricetype     VARCHAR(20) DEFAULT '',
  Pdcode          VARCHAR(50) DEFAULT '',
  Brandcode       VARCHAR(50) DEFAULT '',
  Pdclass         VARCHAR(150) DEFAULT '',
  Machineno       VARCHAR(50) DEFAULT '',
  Pdtype          VARCHAR(20) DEFAULT '',
  Errorcode       VARCHAR(50) DEFAULT '',
  Errdes1         TEXT DEFAULT '',
  Errdes2         TEXT DEFAULT '',
  Errdes3         TEXT DEFAULT '',
  Errdes4         TEXT DEFAULT '',
  Accessory1      TEXT DEFAULT '',
  Accessory2      TEXT DEFAULT '',
  MachineENV1     TEXT DEFAULT '',
  MachineENV2     TEXT DEFAULT '',
  Warrantytype    VARCHAR(20) DEFAULT '',
  Warrantycardno  VARCHAR(50) DEFAULT '',
  Warrantyexp     VARCHAR(50) DEFAULT '',
  Transferjobno   VARCHAR(50) DEFAULT '',
  Jobtype         VARCHAR(20) DEFAULT '',
  Paytype         VARCHAR(20) DEFAULT '',
  Maxmoney        DECIMAL(18,2) DEFAULT 0,
  Finalday        DATETIME NULL,
  Finaltime       VARCHAR(10) DEFAULT '',
  Joblevel        VARCHAR(20) DEFAULT '',
  Jobrecvcode     VARCHAR(50) DEFAULT '',
  Jobrecvname     VARCHAR(150) DEFAULT '',
  Taxtype         VARCHAR(20) DEFAULT '',
  Taxrate         DECIMAL(18,2) DEFAULT 0,
  Totalprice      DECIMAL(18,2) DEFAULT 0,
  Totalreduceitem DECIMAL(18,2) DEFAULT 0,
  Totalamount     DECIMAL(18,2) DEFAULT 0,
  Reducepercent   DECIMAL(18,2) DEFAULT 0,
  Totalreduce     DECIMAL(18,2) DEFAULT 0,
  Totalall        DECIMAL(18,2) DEFAULT 0,
  Totalcost       DECIMAL(18,2) DEFAULT 0,
  Totaltrade      DECIMAL(18,2) DEFAULT 0,
  Totaltax        DECIMAL(18,2) DEFAULT 0,
  Comments        TEXT DEFAULT '',
  Usercode        VARCHAR(50) DEFAULT '',
  Currstatus      VARCHAR(20) DEFAULT '',
  Servicevoice    VARCHAR(150) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Jobmemo (
  Docno    VARCHAR(50) DEFAULT '',
  Jobmemo1 TEXT DEFAULT '',
  Jobmemo2 TEXT DEFAULT '',
  Jobmemo3 TEXT DEFAULT '',
  Jobmemo4 TEXT DEFAULT '',
  Jobmemo5 TEXT DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Jobperson (
  Docno      VARCHAR(50) DEFAULT '',
  Personcode VARCHAR(50) DEFAULT '',
  Personname VARCHAR(150) DEFAULT '',
  Labor      DECIMAL(18,2) DEFAULT 0,
  Commition  DECIMAL(18,2) DEFAULT 0
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Jobstatus (
  Docno               VARCHAR(50) DEFAULT '',
  Jobday              DATETIME NULL,
  Jobtime             VARCHAR(10) DEFAULT '',
  Jobstatus           VARCHAR(20) DEFAULT '',
  Jobdescript         TEXT DEFAULT '',
  Reftype             VARCHAR(20) DEFAULT '',
  Refdoc              VARCHAR(50) DEFAULT '',
  Jobpersoncode       VARCHAR(50) DEFAULT '',
  Jobpersonname       VARCHAR(150) DEFAULT '',
  Machinelocationcode VARCHAR(50) DEFAULT '',
  Machinelocationdes  VARCHAR(150) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Jobsubstatuscode (
  Docno         VARCHAR(50) DEFAULT '',
  Substatusday  DATETIME NULL,
  Substatustime VARCHAR(10) DEFAULT '',
  Substatuscode VARCHAR(50) DEFAULT '',
  Substatusdes  VARCHAR(150) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Languagetemp (
  Objtype      VARCHAR(20) DEFAULT '',
  Objname      VARCHAR(50) DEFAULT '',
  Objextension VARCHAR(50) DEFAULT '',
  ObjTH        TEXT DEFAULT '',
  ObjEN        TEXT DEFAULT '',
  ObjOT        TEXT DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Layer (
  Layer VARCHAR(50) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Locationcode (
  Locationcode VARCHAR(50) DEFAULT '',
  Locationdes  VARCHAR(150) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Machinelocationcode (
  Machinelocationcode VARCHAR(50) DEFAULT '',
  Machinelocationdes  VARCHAR(150) DEFAULT '',
  Machinecode         VARCHAR(50) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Opendetail (
  Docno        VARCHAR(50) DEFAULT '',
  Item         INT DEFAULT 0,
  Stcode       VARCHAR(50) DEFAULT '',
  Stdes        VARCHAR(150) DEFAULT '',
  Stitem       INT DEFAULT 0,
  Stcount      VARCHAR(150) DEFAULT '',
  Locationmain VARCHAR(50) DEFAULT '',
  Stcut        DECIMAL(18,4) DEFAULT 0,
  Layer        VARCHAR(50) DEFAULT '',
  Box          VARCHAR(50) DEFAULT '',
  Channel      VARCHAR(50) DEFAULT '',
  Cuttype      VARCHAR(20) DEFAULT '',
  Costtype     VARCHAR(20) DEFAULT '',
  SNtype       VARCHAR(1) DEFAULT '',
  SN           VARCHAR(50) DEFAULT '',
  Quan         DECIMAL(18,4) DEFAULT 0,
  Cutquan      DECIMAL(18,4) DEFAULT 0,
  Cost         DECIMAL(18,4) DEFAULT 0,
  Price        DECIMAL(18,4) DEFAULT 0,
  Sumcost      DECIMAL(18,4) DEFAULT 0,
  Sumprice     DECIMAL(18,4) DEFAULT 0,
  Sttype       VARCHAR(20) DEFAULT '',
  Openstatus   VARCHAR(20) DEFAULT '',
  Recvstatus   VARCHAR(20) DEFAULT '',
  Returnquan   DECIMAL(18,4) DEFAULT 0,
  Addquan      DECIMAL(18,4) DEFAULT 0,
  Stockstatus  VARCHAR(1) DEFAULT '',
  Opendoc      VARCHAR(50) DEFAULT '',
  Openitem     INT DEFAULT 0,
  Openstcode   VARCHAR(50) DEFAULT '',
  Porefer      VARCHAR(50) DEFAULT '',
  Recvrefer    VARCHAR(50) DEFAULT '',
  Refdoc       VARCHAR(50) DEFAULT '',
  RefID        INT DEFAULT 0
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Openhead (
  Docno      VARCHAR(50) DEFAULT '',
  Days       DATETIME NULL,
  Times      VARCHAR(10) DEFAULT '',
  Opentype   VARCHAR(20) DEFAULT '',
  JobNo      VARCHAR(50) DEFAULT '',
  Arcode     VARCHAR(50) DEFAULT '',
  Arname     VARCHAR(150) DEFAULT '',
  Artel      VARCHAR(50) DEFAULT '',
  Personcode VARCHAR(50) DEFAULT '',
  Personname VARCHAR(150) DEFAULT '',
  Keeptype   VARCHAR(20) DEFAULT '',
  Carcode    VARCHAR(50) DEFAULT '',
  Carregno   VARCHAR(50) DEFAULT '',
  Totalcost  DECIMAL(18,2) DEFAULT 0,
  Comments   TEXT DEFAULT '',
  Usercode   VARCHAR(50) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Opentooldetail (
  Docno        VARCHAR(50) DEFAULT '',
  Item         INT DEFAULT 0,
  Toolcode     VARCHAR(50) DEFAULT '',
  Tooldes      VARCHAR(150) DEFAULT '',
  Toolitem     INT DEFAULT 0,
  Toolcount    VARCHAR(150) DEFAULT '',
  Locationmain VARCHAR(50) DEFAULT '',
  Toolcut      DECIMAL(18,4) DEFAULT 0,
  Cuttype      VARCHAR(20) DEFAULT '',
  Toolsntype   VARCHAR(1) DEFAULT '',
  SN           VARCHAR(50) DEFAULT '',
  Quan         DECIMAL(18,4) DEFAULT 0,
  Cutquan      DECIMAL(18,4) DEFAULT 0,
  Cost         DECIMAL(18,4) DEFAULT 0,
  Sumcost      DECIMAL(18,4) DEFAULT 0,
  Returnquan   DECIMAL(18,4) DEFAULT 0,
  Addquan      DECIMAL(18,4) DEFAULT 0,
  Stockstatus  VARCHAR(1) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Opentoolhead (
  Docno       VARCHAR(50) DEFAULT '',
  Days        DATETIME NULL,
  Times       VARCHAR(10) DEFAULT '',
  Personcode  VARCHAR(50) DEFAULT '',
  Persontitle VARCHAR(150) DEFAULT '',
  Personname  VARCHAR(150) DEFAULT '',
  Opentype    VARCHAR(20) DEFAULT '',
  Totalcost   DECIMAL(18,2) DEFAULT 0,
  Comments    TEXT DEFAULT '',
  Usercode    VARCHAR(50) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Pdcode (
  Pdcode VARCHAR(50) DEFAULT '',
  Pddes  VARCHAR(150) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS PDdetail (
  Docno               VARCHAR(50) DEFAULT '',
  Machinelocationcode VARCHAR(50) DEFAULT '',
  JobNo               VARCHAR(50) DEFAULT '',
  Arcode              VARCHAR(50) DEFAULT '',
  Arname              VARCHAR(150) DEFAULT '',
  Artel               VARCHAR(50) DEFAULT '',
  Arfax               VARCHAR(50) DEFAULT '',
  Armobile            VARCHAR(50) DEFAULT '',
  Aremail             VARCHAR(150) DEFAULT '',
  Pdcode              VARCHAR(50) DEFAULT '',
  Brandcode           VARCHAR(50) DEFAULT '',
  Pdclass             VARCHAR(150) DEFAULT '',
  Machineno           VARCHAR(50) DEFAULT '',
  Currstatus          VARCHAR(20) DEFAULT '',
  Comments            TEXT DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS PDhead (
  Docno      VARCHAR(50) DEFAULT '',
  Days       DATETIME NULL,
  Times      VARCHAR(10) DEFAULT '',
  Personcode VARCHAR(50) DEFAULT '',
  Personname VARCHAR(150) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Permission (
  Usercode  VARCHAR(50) DEFAULT '',
  Formname  VARCHAR(50) DEFAULT '',
  Formtext  VARCHAR(150) DEFAULT '',
  Canopen   VARCHAR(1) DEFAULT '',
  Canadd    VARCHAR(1) DEFAULT '',
  Canedit   VARCHAR(1) DEFAULT '',
  Candelete VARCHAR(1) DEFAULT '',
  Canprint  VARCHAR(1) DEFAULT '',
  Candesign VARCHAR(1) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Personcode (
  Personcode     VARCHAR(50) DEFAULT '',
  Persontitle    VARCHAR(150) DEFAULT '',
  Personname     VARCHAR(150) DEFAULT '',
  Personnickname VARCHAR(150) DEFAULT '',
  Depart         VARCHAR(50) DEFAULT '',
  Positions      VARCHAR(150) DEFAULT '',
  Personaddr1    VARCHAR(150) DEFAULT '',
  Personaddr2    VARCHAR(150) DEFAULT '',
  Personlawaddr1 VARCHAR(150) DEFAULT '',
  Personlawaddr2 VARCHAR(150) DEFAULT '',
  Personmail     VARCHAR(150) DEFAULT '',
  Prguser        VARCHAR(1) DEFAULT '',
  Passwords      VARCHAR(150) DEFAULT '',
  Personpicture  LONGBLOB NULL
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Personphone (
  Personcode      VARCHAR(50) DEFAULT '',
  Personphonetype VARCHAR(20) DEFAULT '',
  Personphoneno   VARCHAR(50) DEFAULT '',
  Personphoneext  VARCHAR(50) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Podetail (
  Docno             VARCHAR(50) DEFAULT '',
  Item              INT DEFAULT 0,
  Stcode            VARCHAR(50) DEFAULT '',
  Stdes             VARCHAR(150) DEFAULT '',
  Stitem            INT DEFAULT 0,
  Stcount           VARCHAR(150) DEFAULT '',
  Locationmain      VARCHAR(50) DEFAULT '',
  Stcut             DECIMAL(18,4) DEFAULT 0,
  Layer             VARCHAR(50) DEFAULT '',
  Box               VARCHAR(50) DEFAULT '',
  Channel           VARCHAR(50) DEFAULT '',
  Cuttype           VARCHAR(20) DEFAULT '',
  Costtype          VARCHAR(20) DEFAULT '',
  SNtype            VARCHAR(1) DEFAULT '',
  SN                VARCHAR(50) DEFAULT '',
  Quan              DECIMAL(18,4) DEFAULT 0,
  Addquan           DECIMAL(18,4) DEFAULT 0,
  Cost              DECIMAL(18,4) DEFAULT 0,
  Sumcost           DECIMAL(18,4) DEFAULT 0,
  Reduceitempercent DECIMAL(18,2) DEFAULT 0,
  Reduceitem        DECIMAL(18,2) DEFAULT 0,
  Amount            DECIMAL(18,2) DEFAULT 0
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Pohead (
  Docno           VARCHAR(50) DEFAULT '',
  Refdoc          VARCHAR(50) DEFAULT '',
  Days            DATETIME NULL,
  Times           VARCHAR(10) DEFAULT '',
  Apcode          VARCHAR(50) DEFAULT '',
  Aptitle         VARCHAR(150) DEFAULT '',
  Apname          VARCHAR(150) DEFAULT '',
  Apaddr1         VARCHAR(150) DEFAULT '',
  Apaddr2         VARCHAR(150) DEFAULT '',
  Aptel           VARCHAR(50) DEFAULT '',
  Apfax           VARCHAR(50) DEFAULT '',
  Buytype         VARCHAR(20) DEFAULT '',
  Aptaxid         VARCHAR(50) DEFAULT '',
  Apbranchcode    VARCHAR(50) DEFAULT '',
  Dateline        DATETIME NULL,
  Sendday         DATETIME NULL,
  Taxtype         VARCHAR(20) DEFAULT '',
  Taxrate         DECIMAL(18,2) DEFAULT 0,
  Totalcost       DECIMAL(18,2) DEFAULT 0,
  TotalReduceitem DECIMAL(18,2) DEFAULT 0,
  Totalamount     DECIMAL(18,2) DEFAULT 0,
  Reducepercent   DECIMAL(18,2) DEFAULT 0,
  Totalreduce     DECIMAL(18,2) DEFAULT 0,
  Totalall        DECIMAL(18,2) DEFAULT 0,
  Totaltrade      DECIMAL(18,2) DEFAULT 0,
  Totaltax        DECIMAL(18,2) DEFAULT 0,
  Comments        TEXT DEFAULT '',
  Usercode        VARCHAR(50) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Porefer (
  Docno      VARCHAR(50) DEFAULT '',
  Poitem     INT DEFAULT 0,
  Opendoc    VARCHAR(50) DEFAULT '',
  Jobno      VARCHAR(50) DEFAULT '',
  Openstcode VARCHAR(50) DEFAULT '',
  Openquan   DECIMAL(18,4) DEFAULT 0,
  Openitem   INT DEFAULT 0,
  Porefer    VARCHAR(50) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Presaledetail (
  Docno             VARCHAR(50) DEFAULT '',
  Item              INT DEFAULT 0,
  Stcode            VARCHAR(50) DEFAULT '',
  Stdes             VARCHAR(150) DEFAULT '',
  Stitem            INT DEFAULT 0,
  Stcount           VARCHAR(150) DEFAULT '',
  Locationmain      VARCHAR(50) DEFAULT '',
  Stcut             DECIMAL(18,4) DEFAULT 0,
  Layer             VARCHAR(50) DEFAULT '',
  Box               VARCHAR(50) DEFAULT '',
  Channel           VARCHAR(50) DEFAULT '',
  Cuttype           VARCHAR(20) DEFAULT '',
  Costtype          VARCHAR(20) DEFAULT '',
  SNtype            VARCHAR(1) DEFAULT '',
  SN                VARCHAR(50) DEFAULT '',
  Quan              DECIMAL(18,4) DEFAULT 0,
  Cutquan           DECIMAL(18,4) DEFAULT 0,
  Cost              DECIMAL(18,4) DEFAULT 0,
  Price             DECIMAL(18,4) DEFAULT 0,
  Sumcost           DECIMAL(18,4) DEFAULT 0,
  Sumprice          DECIMAL(18,4) DEFAULT 0,
  Reduceitempercent DECIMAL(18,2) DEFAULT 0,
  Reduceitem        DECIMAL(18,2) DEFAULT 0,
  Amount            DECIMAL(18,2) DEFAULT 0,
  Sttype            VARCHAR(20) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Presalehead (
  Docno           VARCHAR(50) DEFAULT '',
  Days            DATETIME NULL,
  Times           VARCHAR(10) DEFAULT '',
  JobNo           VARCHAR(50) DEFAULT '',
  Arcode          VARCHAR(50) DEFAULT '',
  Artitle         VARCHAR(150) DEFAULT '',
  Arname          VARCHAR(150) DEFAULT '',
  Araddr1         VARCHAR(150) DEFAULT '',
  Araddr2         VARCHAR(150) DEFAULT '',
  Artel           VARCHAR(50) DEFAULT '',
  Arfax           VARCHAR(50) DEFAULT '',
  Pdcode          VARCHAR(50) DEFAULT '',
  Pddes           VARCHAR(150) DEFAULT '',
  Brandcode       VARCHAR(50) DEFAULT '',
  Pdclass         VARCHAR(150) DEFAULT '',
  Pdmodel         VARCHAR(150) DEFAULT '',
  PdSN            VARCHAR(150) DEFAULT '',
  Errorcode       VARCHAR(50) DEFAULT '',
  Errdes1         TEXT DEFAULT '',
  Errdes2         TEXT DEFAULT '',
  Errdes3         TEXT DEFAULT '',
  Errdes4         TEXT DEFAULT '',
  Arpricetype     VARCHAR(20) DEFAULT '',
  Saletype        VARCHAR(20) DEFAULT '',
  Dateline        DATETIME NULL,
  Sendday         DATETIME NULL,
  Sendtime        VARCHAR(10) DEFAULT '',
  Taxtype         VARCHAR(20) DEFAULT '',
  Taxrate         DECIMAL(18,2) DEFAULT 0,
  Totalprice      DECIMAL(18,2) DEFAULT 0,
  TotalReduceitem DECIMAL(18,2) DEFAULT 0,
  Totalamount     DECIMAL(18,2) DEFAULT 0,
  Reducepercent   DECIMAL(18,2) DEFAULT 0,
  Totalreduce     DECIMAL(18,2) DEFAULT 0,
  Totalall        DECIMAL(18,2) DEFAULT 0,
  Totalcost       DECIMAL(18,2) DEFAULT 0,
  Totaltrade      DECIMAL(18,2) DEFAULT 0,
  Totaltax        DECIMAL(18,2) DEFAULT 0,
  Comments        TEXT DEFAULT '',
  Condition1      TEXT DEFAULT '',
  Condition2      TEXT DEFAULT '',
  Condition3      TEXT DEFAULT '',
  Salecode        VARCHAR(50) DEFAULT '',
  Salename        VARCHAR(150) DEFAULT '',
  Usercode        VARCHAR(50) DEFAULT '',
  Presalestatus   VARCHAR(20) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Programlog (
  Systemevent VARCHAR(150) DEFAULT '',
  Formname    VARCHAR(50) DEFAULT '',
  Refdoc      VARCHAR(50) DEFAULT '',
  Days        DATETIME NULL,
  Times       VARCHAR(10) DEFAULT '',
  Eventdata   TEXT DEFAULT '',
  Usercode    VARCHAR(50) DEFAULT '',
  Comments    TEXT DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS RCdetail (
  Docno               VARCHAR(50) DEFAULT '',
  Machinelocationcode VARCHAR(50) DEFAULT '',
  JobNo               VARCHAR(50) DEFAULT '',
  Arcode              VARCHAR(50) DEFAULT '',
  Arname              VARCHAR(150) DEFAULT '',
  Artel               VARCHAR(50) DEFAULT '',
  Arfax               VARCHAR(50) DEFAULT '',
  Armobile            VARCHAR(50) DEFAULT '',
  Aremail             VARCHAR(150) DEFAULT '',
  Pdcode              VARCHAR(50) DEFAULT '',
  Brandcode           VARCHAR(50) DEFAULT '',
  Pdclass             VARCHAR(150) DEFAULT '',
  Machineno           VARCHAR(50) DEFAULT '',
  Currstatus          VARCHAR(20) DEFAULT '',
  Comments            TEXT DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS RChead (
  Docno      VARCHAR(50) DEFAULT '',
  Days       DATETIME NULL,
  Times      VARCHAR(10) DEFAULT '',
  Personcode VARCHAR(50) DEFAULT '',
  Personname VARCHAR(150) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Recvdetail (
  Docno             VARCHAR(50) DEFAULT '',
  Item              INT DEFAULT 0,
  Stcode            VARCHAR(50) DEFAULT '',
  Stdes             VARCHAR(150) DEFAULT '',
  Stitem            INT DEFAULT 0,
  Stcount           VARCHAR(150) DEFAULT '',
  Locationmain      VARCHAR(50) DEFAULT '',
  Layer             VARCHAR(50) DEFAULT '',
  Box               VARCHAR(50) DEFAULT '',
  Channel           VARCHAR(50) DEFAULT '',
  Stcut             DECIMAL(18,4) DEFAULT 0,
  Cuttype           VARCHAR(20) DEFAULT '',
  Costtype          VARCHAR(20) DEFAULT '',
  SNtype            VARCHAR(1) DEFAULT '',
  SN                VARCHAR(50) DEFAULT '',
  Quan              DECIMAL(18,4) DEFAULT 0,
  Addquan           DECIMAL(18,4) DEFAULT 0,
  Cost              DECIMAL(18,4) DEFAULT 0,
  Sumcost           DECIMAL(18,4) DEFAULT 0,
  Reduceitempercent DECIMAL(18,2) DEFAULT 0,
  Reduceitem        DECIMAL(18,2) DEFAULT 0,
  Amount            DECIMAL(18,2) DEFAULT 0
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Recvhead (
  Docno           VARCHAR(50) DEFAULT '',
  Refdoc          VARCHAR(50) DEFAULT '',
  Podoc           VARCHAR(50) DEFAULT '',
  Days            DATETIME NULL,
  Times           VARCHAR(10) DEFAULT '',
  Apcode          VARCHAR(50) DEFAULT '',
  Aptitle         VARCHAR(150) DEFAULT '',
  Apname          VARCHAR(150) DEFAULT '',
  Apaddr1         VARCHAR(150) DEFAULT '',
  Apaddr2         VARCHAR(150) DEFAULT '',
  Aptel           VARCHAR(50) DEFAULT '',
  Apfax           VARCHAR(50) DEFAULT '',
  Buytype         VARCHAR(20) DEFAULT '',
  Aptaxid         VARCHAR(50) DEFAULT '',
  Apbranchcode    VARCHAR(50) DEFAULT '',
  Dateline        DATETIME NULL,
  Taxtype         VARCHAR(20) DEFAULT '',
  Taxdoc          VARCHAR(50) DEFAULT '',
  Taxrate         DECIMAL(18,2) DEFAULT 0,
  Totalcost       DECIMAL(18,2) DEFAULT 0,
  TotalReduceitem DECIMAL(18,2) DEFAULT 0,
  Totalamount     DECIMAL(18,2) DEFAULT 0,
  Reducepercent   DECIMAL(18,2) DEFAULT 0,
  Totalreduce     DECIMAL(18,2) DEFAULT 0,
  Totalall        DECIMAL(18,2) DEFAULT 0,
  Totaltrade      DECIMAL(18,2) DEFAULT 0,
  Totaltax        DECIMAL(18,2) DEFAULT 0,
  Comments        TEXT DEFAULT '',
  Buystatus       VARCHAR(20) DEFAULT '',
  Usercode        VARCHAR(50) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Recvpay (
  Docno     VARCHAR(50) DEFAULT '',
  Item      INT DEFAULT 0,
  Paytype   VARCHAR(20) DEFAULT '',
  Part      VARCHAR(50) DEFAULT '',
  Accnumber VARCHAR(50) DEFAULT '',
  Accdays   VARCHAR(50) DEFAULT '',
  Paymoney  DECIMAL(18,2) DEFAULT 0
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Recvrefer (
  Docno        VARCHAR(50) DEFAULT '',
  Recvitem     INT DEFAULT 0,
  Podoc        VARCHAR(50) DEFAULT '',
  Poitem       INT DEFAULT 0,
  Opendoc      VARCHAR(50) DEFAULT '',
  Jobno        VARCHAR(50) DEFAULT '',
  Openitem     INT DEFAULT 0,
  Openstcode   VARCHAR(50) DEFAULT '',
  Openquan     DECIMAL(18,4) DEFAULT 0,
  Recvquan     DECIMAL(18,4) DEFAULT 0,
  Remainstatus VARCHAR(20) DEFAULT '',
  Recvrefer    VARCHAR(50) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Recvtooldetail (
  Docno        VARCHAR(50) DEFAULT '',
  Item         INT DEFAULT 0,
  Toolcode     VARCHAR(50) DEFAULT '',
  Tooldes      VARCHAR(150) DEFAULT '',
  Toolitem     INT DEFAULT 0,
  Toolcount    VARCHAR(150) DEFAULT '',
  Locationmain VARCHAR(50) DEFAULT '',
  Toolcut      DECIMAL(18,4) DEFAULT 0,
  Cuttype      VARCHAR(20) DEFAULT '',
  Toolsntype   VARCHAR(1) DEFAULT '',
  SN           VARCHAR(50) DEFAULT '',
  Quan         DECIMAL(18,4) DEFAULT 0,
  Addquan      DECIMAL(18,4) DEFAULT 0,
  Cost         DECIMAL(18,4) DEFAULT 0,
  Sumcost      DECIMAL(18,4) DEFAULT 0
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Recvtoolhead (
  Docno     VARCHAR(50) DEFAULT '',
  Refdoc    VARCHAR(50) DEFAULT '',
  Days      DATETIME NULL,
  Times     VARCHAR(10) DEFAULT '',
  Apcode    VARCHAR(50) DEFAULT '',
  Aptitle   VARCHAR(150) DEFAULT '',
  Apname    VARCHAR(150) DEFAULT '',
  Apaddr1   VARCHAR(150) DEFAULT '',
  Apaddr2   VARCHAR(150) DEFAULT '',
  Aptel     VARCHAR(50) DEFAULT '',
  Apfax     VARCHAR(50) DEFAULT '',
  Totalcost DECIMAL(18,2) DEFAULT 0,
  Comments  TEXT DEFAULT '',
  Usercode  VARCHAR(50) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Repairposition (
  Repairposition VARCHAR(150) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Returntooldetail (
  Docno        VARCHAR(50) DEFAULT '',
  Item         INT DEFAULT 0,
  Toolcode     VARCHAR(50) DEFAULT '',
  Tooldes      VARCHAR(150) DEFAULT '',
  Toolitem     INT DEFAULT 0,
  Toolcount    VARCHAR(150) DEFAULT '',
  Locationmain VARCHAR(50) DEFAULT '',
  Toolcut      DECIMAL(18,4) DEFAULT 0,
  Cuttype      VARCHAR(20) DEFAULT '',
  Toolsntype   VARCHAR(1) DEFAULT '',
  SN           VARCHAR(50) DEFAULT '',
  Quan         DECIMAL(18,4) DEFAULT 0,
  Addquan      DECIMAL(18,4) DEFAULT 0,
  Cost         DECIMAL(18,4) DEFAULT 0,
  Sumcost      DECIMAL(18,4) DEFAULT 0
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Returntoolhead (
  Docno       VARCHAR(50) DEFAULT '',
  Days        DATETIME NULL,
  Times       VARCHAR(10) DEFAULT '',
  Refdoc      VARCHAR(50) DEFAULT '',
  Personcode  VARCHAR(50) DEFAULT '',
  Persontitle VARCHAR(150) DEFAULT '',
  Personname  VARCHAR(150) DEFAULT '',
  Totalcost   DECIMAL(18,2) DEFAULT 0,
  Comments    TEXT DEFAULT '',
  Usercode    VARCHAR(50) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Saledetail (
  Docno             VARCHAR(50) DEFAULT '',
  Item              INT DEFAULT 0,
  Stcode            VARCHAR(50) DEFAULT '',
  Stdes             VARCHAR(150) DEFAULT '',
  Stitem            INT DEFAULT 0,
  Stcount           VARCHAR(150) DEFAULT '',
  Locationmain      VARCHAR(50) DEFAULT '',
  Layer             VARCHAR(50) DEFAULT '',
  Box               VARCHAR(50) DEFAULT '',
  Channel           VARCHAR(50) DEFAULT '',
  Stcut             DECIMAL(18,4) DEFAULT 0,
  Cuttype           VARCHAR(20) DEFAULT '',
  Costtype          VARCHAR(20) DEFAULT '',
  SNtype            VARCHAR(1) DEFAULT '',
  SN                VARCHAR(50) DEFAULT '',
  Quan              DECIMAL(18,4) DEFAULT 0,
  Cutquan           DECIMAL(18,4) DEFAULT 0,
  Cost              DECIMAL(18,4) DEFAULT 0,
  Price             DECIMAL(18,4) DEFAULT 0,
  Sumcost           DECIMAL(18,4) DEFAULT 0,
  Sumprice          DECIMAL(18,4) DEFAULT 0,
  Reduceitempercent DECIMAL(18,2) DEFAULT 0,
  Reduceitem        DECIMAL(18,2) DEFAULT 0,
  Amount            DECIMAL(18,2) DEFAULT 0,
  Sttype            VARCHAR(20) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Salehead (
  Docno           VARCHAR(50) DEFAULT '',
  Days            DATETIME NULL,
  Times           VARCHAR(10) DEFAULT '',
  Arcode          VARCHAR(50) DEFAULT '',
  Artitle         VARCHAR(150) DEFAULT '',
  Arname          VARCHAR(150) DEFAULT '',
  Araddr1         VARCHAR(150) DEFAULT '',
  Araddr2         VARCHAR(150) DEFAULT '',
  Artel           VARCHAR(50) DEFAULT '',
  Arfax           VARCHAR(50) DEFAULT '',
  Artaxid         VARCHAR(50) DEFAULT '',
  Arbranchcode    VARCHAR(50) DEFAULT '',
  Arpricetype     VARCHAR(20) DEFAULT '',
  Saletype        VARCHAR(20) DEFAULT '',
  Dateline        DATETIME NULL,
  Sendday         DATETIME NULL,
  Taxtype         VARCHAR(20) DEFAULT '',
  Taxdoc          VARCHAR(50) DEFAULT '',
  Taxrate         DECIMAL(18,2) DEFAULT 0,
  Totalprice      DECIMAL(18,2) DEFAULT 0,
  Totalreduceitem DECIMAL(18,2) DEFAULT 0,
  Totalamount     DECIMAL(18,2) DEFAULT 0,
  Reducepercent   DECIMAL(18,2) DEFAULT 0,
  Totalreduce     DECIMAL(18,2) DEFAULT 0,
  Totalall        DECIMAL(18,2) DEFAULT 0,
  Totalcost       DECIMAL(18,2) DEFAULT 0,
  Totaltrade      DECIMAL(18,2) DEFAULT 0,
  Totaltax        DECIMAL(18,2) DEFAULT 0,
  Comments        TEXT DEFAULT '',
  Salecode        VARCHAR(50) DEFAULT '',
  Salename        VARCHAR(150) DEFAULT '',
  Salestatus      VARCHAR(20) DEFAULT '',
  Usercode        VARCHAR(50) DEFAULT '',
  Recvmoney       DECIMAL(18,2) DEFAULT 0,
  Changemoney     DECIMAL(18,2) DEFAULT 0,
  MachineNo       VARCHAR(50) DEFAULT '',
  Timecode        VARCHAR(50) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Salepay (
  Docno     VARCHAR(50) DEFAULT '',
  Item      INT DEFAULT 0,
  Paytype   VARCHAR(20) DEFAULT '',
  Part      VARCHAR(50) DEFAULT '',
  Accnumber VARCHAR(50) DEFAULT '',
  Accdays   VARCHAR(50) DEFAULT '',
  Paymoney  DECIMAL(18,2) DEFAULT 0
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Servicecarddetail (
  Cardno       VARCHAR(50) DEFAULT '',
  Items        INT DEFAULT 0,
  Dayappoint   DATETIME NULL,
  Description  TEXT DEFAULT '',
  Moneytype    VARCHAR(20) DEFAULT '',
  Refsaleno    VARCHAR(50) DEFAULT '',
  Servicemoney DECIMAL(18,2) DEFAULT 0,
  Status       VARCHAR(20) DEFAULT '',
  Dayservice   DATETIME NULL
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Servicecardhead (
  Cardno         VARCHAR(50) DEFAULT '',
  Refno          VARCHAR(50) DEFAULT '',
  Arcode         VARCHAR(50) DEFAULT '',
  Artitle        VARCHAR(150) DEFAULT '',
  Arname         VARCHAR(150) DEFAULT '',
  Araddr1        VARCHAR(150) DEFAULT '',
  Araddr2        VARCHAR(150) DEFAULT '',
  Artel          VARCHAR(50) DEFAULT '',
  Arfax          VARCHAR(50) DEFAULT '',
  Armobile       VARCHAR(50) DEFAULT '',
  Aremail        VARCHAR(150) DEFAULT '',
  Arcontact      VARCHAR(150) DEFAULT '',
  Begincontract  DATETIME NULL,
  Endcontract    DATETIME NULL,
  Servicepaytype VARCHAR(20) DEFAULT '',
  Taxtype        VARCHAR(20) DEFAULT '',
  Totalamount    DECIMAL(18,2) DEFAULT 0,
  Part1          VARCHAR(50) DEFAULT '',
  Part2          VARCHAR(50) DEFAULT '',
  Part3          VARCHAR(50) DEFAULT '',
  Part4          VARCHAR(50) DEFAULT '',
  Part5          VARCHAR(50) DEFAULT '',
  Comments       TEXT DEFAULT '',
  Cardstatus     VARCHAR(20) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Servicecardperson (
  Cardno     VARCHAR(50) DEFAULT '',
  Items      INT DEFAULT 0,
  Personcode VARCHAR(50) DEFAULT '',
  Personname VARCHAR(150) DEFAULT '',
  Labor      DECIMAL(18,2) DEFAULT 0,
  Commition  DECIMAL(18,2) DEFAULT 0
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Stcodecount (
  Stcode   VARCHAR(50) DEFAULT '',
  Stitem   INT DEFAULT 0,
  Usecount VARCHAR(150) DEFAULT '',
  Stcut    DECIMAL(18,4) DEFAULT 0,
  PriceA   DECIMAL(18,4) DEFAULT 0,
  PriceB   DECIMAL(18,4) DEFAULT 0,
  PriceC   DECIMAL(18,4) DEFAULT 0,
  PriceD   DECIMAL(18,4) DEFAULT 0,
  PriceE   DECIMAL(18,4) DEFAULT 0
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Stcodelocation (
  Stcode       VARCHAR(50) DEFAULT '',
  Locationcode VARCHAR(50) DEFAULT '',
  StLayer      VARCHAR(50) DEFAULT '',
  StBox        VARCHAR(50) DEFAULT '',
  StChannel    VARCHAR(50) DEFAULT '',
  Locationquan DECIMAL(18,4) DEFAULT 0
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Stcodemain (
  Stcode       VARCHAR(50) DEFAULT '',
  Stbarcode    VARCHAR(50) DEFAULT '',
  Stdes        VARCHAR(150) DEFAULT '',
  Stname       VARCHAR(150) DEFAULT '',
  Stgroupcode  VARCHAR(50) DEFAULT '',
  Pdcode       VARCHAR(50) DEFAULT '',
  Minquan      DECIMAL(18,4) DEFAULT 0,
  Maxquan      DECIMAL(18,4) DEFAULT 0,
  Cuttype      VARCHAR(20) DEFAULT '',
  Costtype     VARCHAR(20) DEFAULT '',
  Stdcost      DECIMAL(18,4) DEFAULT 0,
  Stquan       DECIMAL(18,4) DEFAULT 0,
  Stcount      VARCHAR(150) DEFAULT '',
  Locationmain VARCHAR(50) DEFAULT '',
  Streducetype VARCHAR(20) DEFAULT '',
  Streduce     DECIMAL(18,4) DEFAULT 0,
  Brandcode    VARCHAR(50) DEFAULT '',
  Stcolor      VARCHAR(150) DEFAULT '',
  Stclass      VARCHAR(150) DEFAULT '',
  Stmodel      VARCHAR(150) DEFAULT '',
  Stsize       VARCHAR(150) DEFAULT '',
  SNtype       VARCHAR(1) DEFAULT '',
  Stcomments   TEXT DEFAULT '',
  Sttype       VARCHAR(20) DEFAULT '',
  Stpicture    LONGBLOB NULL
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS StcodeSN (
  Stcode       VARCHAR(50) DEFAULT '',
  Locationcode VARCHAR(50) DEFAULT '',
  SNLayer      VARCHAR(50) DEFAULT '',
  SNBox        VARCHAR(50) DEFAULT '',
  SNChannel    VARCHAR(50) DEFAULT '',
  SN           VARCHAR(50) DEFAULT '',
  SNstatus     VARCHAR(1) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Stgroupcode (
  Stgroupcode VARCHAR(50) DEFAULT '',
  Stgroupdes  VARCHAR(150) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Substatuscode (
  Substatuscode VARCHAR(50) DEFAULT '',
  Substatusdes  VARCHAR(150) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Toolcodecount (
  Toolcode VARCHAR(50) DEFAULT '',
  Toolitem INT DEFAULT 0,
  Usecount VARCHAR(150) DEFAULT '',
  Toolcut  DECIMAL(18,4) DEFAULT 0,
  Cost     DECIMAL(18,4) DEFAULT 0
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Toolcodelocation (
  Toolcode     VARCHAR(50) DEFAULT '',
  Locationcode VARCHAR(50) DEFAULT '',
  Locationquan DECIMAL(18,4) DEFAULT 0
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS Toolcodemain (
  Toolcode     VARCHAR(50) DEFAULT '',
  Tooldes      VARCHAR(150) DEFAULT '',
  Toolname     VARCHAR(150) DEFAULT '',
  Cuttype      VARCHAR(20) DEFAULT '',
  Toolquan     DECIMAL(18,4) DEFAULT 0,
  Toolcount    VARCHAR(150) DEFAULT '',
  Locationmain VARCHAR(50) DEFAULT '',
  Brandcode    VARCHAR(50) DEFAULT '',
  Toolcolor    VARCHAR(150) DEFAULT '',
  Toolmodel    VARCHAR(150) DEFAULT '',
  Toolclass    VARCHAR(150) DEFAULT '',
  Toolsize     VARCHAR(150) DEFAULT '',
  Toolsntype   VARCHAR(1) DEFAULT '',
  Toolcomments TEXT DEFAULT '',
  Toolpicture  LONGBLOB NULL
) DEFAULT CHARSET=utf8mb4;

CREATE TABLE IF NOT EXISTS ToolcodeSN (
  Toolcode     VARCHAR(50) DEFAULT '',
  Locationcode VARCHAR(50) DEFAULT '',
  SN           VARCHAR(50) DEFAULT '',
  SNstatus     VARCHAR(1) DEFAULT ''
) DEFAULT CHARSET=utf8mb4;

-- Views: a document view is its head joined with its lines on Docno (one row per line);
-- an item/tool view is the master joined with its units, stock locations or serials.

CREATE OR REPLACE VIEW View_adjust AS
  SELECT h.*, d.Item, d.Refdoc, d.RefID, d.Causecode, d.JobNo,
         d.Stcode, d.Stdes, d.Stitem, d.Stcount, d.Locationmain, d.Stcut,
         d.Layer, d.Box, d.Channel, d.Cuttype, d.Costtype, d.SNtype,
         d.SN, d.Quan, d.Addquan, d.Cost, d.Price, d.Sumcost,
         d.Sumprice
  FROM Adjusthead h
  JOIN Adjustdetail d ON d.Docno = h.Docno;

CREATE OR REPLACE VIEW View_apcontact AS
  SELECT h.*, d.Apcontacttitle, d.Apcontactname, d.Apcontactposition, d.Apcontactbirthday, d.Apcontacttel,
         d.Apcontactemail
  FROM Apcode h
  LEFT JOIN Apcontact d ON d.Apcode = h.Apcode;

CREATE OR REPLACE VIEW View_arcodecontact AS
  SELECT h.*, d.Arcontacttitle, d.Arcontactname, d.Arcontactposition, d.Arcontactbirthday, d.Arcontacttel,
         d.Arcontactemail
  FROM Arcode h
  LEFT JOIN Arcontact d ON d.Arcode = h.Arcode;

CREATE OR REPLACE VIEW View_calling AS
  SELECT h.*, d.Machinelocationcode, d.JobNo, d.Arcode, d.Arname, d.Artel,
         d.Arfax, d.Armobile, d.Aremail, d.Pdcode, d.Brandcode, d.Pdclass,
         d.Machineno, d.Currstatus, d.Callresult
  FROM Callinghead h
  JOIN Callingdetail d ON d.Docno = h.Docno;

CREATE OR REPLACE VIEW View_came AS
  SELECT h.*, d.Item, d.JobNo, d.Stcode, d.Stdes, d.Stitem,
         d.Stcount, d.Locationmain, d.Stcut, d.Layer, d.Box, d.Channel,
         d.Cuttype, d.Costtype, d.SNtype, d.SN, d.Quan, d.Cutquan,
         d.Cost, d.Sumcost, d.Camestatus
  FROM Camehead h
  JOIN Camedetail d ON d.Docno = h.Docno;

CREATE OR REPLACE VIEW View_cameback AS
  SELECT h.*, d.Item, d.JobNo, d.Stcode, d.Stdes, d.Stitem,
         d.Stcount, d.Locationmain, d.Stcut, d.Layer, d.Box, d.Channel,
         d.Cuttype, d.Costtype, d.SNtype, d.SN, d.Quan, d.Addquan,
         d.Cost, d.Sumcost
  FROM Camebackhead h
  JOIN Camebackdetail d ON d.Docno = h.Docno;

CREATE OR REPLACE VIEW View_EA AS
  SELECT h.*, d.Machinelocationcode, d.JobNo, d.Arcode, d.Arname, d.Artel,
         d.Arfax, d.Armobile, d.Aremail, d.Pdcode, d.Brandcode, d.Pdclass,
         d.Machineno, d.Currstatus, d.Comments
  FROM EAhead h
  JOIN EAdetail d ON d.Docno = h.Docno;

CREATE OR REPLACE VIEW View_job AS
  SELECT h.*, d.Item, d.Stcode, d.Stdes, d.Stitem, d.Stcount,
         d.Locationmain, d.Stcut, d.Layer, d.Box, d.Channel, d.Cuttype,
         d.Costtype, d.SNtype, d.SN, d.Quan, d.Cutquan, d.Cost,
         d.Price, d.Sumcost, d.Sumprice, d.Reduceitempercent, d.Reduceitem, d.Amount,
         d.Sttype, d.Docref, d.Docrefno, d.Repairposition
  FROM Jobhead h
  JOIN Jobdetail d ON d.Docno = h.Docno;

CREATE OR REPLACE VIEW View_jobbill AS
  SELECT h.*, d.Item, d.Stcode, d.Stdes, d.Stitem, d.Stcount,
         d.Locationmain, d.Stcut, d.Layer, d.Box, d.Channel, d.Cuttype,
         d.Costtype, d.SNtype, d.SN, d.Quan, d.Cutquan, d.Cost,
         d.Price, d.Sumcost, d.Sumprice, d.Reduceitempercent, d.Reduceitem, d.Amount,
         d.Sttype
  FROM Jobbillhead h
  JOIN Jobbilldetail d ON d.Docno = h.Docno;

CREATE OR REPLACE VIEW View_jobperson AS
  SELECT h.*, d.Personcode, d.Personname, d.Labor, d.Commition
  FROM Jobhead h
  JOIN Jobperson d ON d.Docno = h.Docno;

CREATE OR REPLACE VIEW View_jobstatus AS
  SELECT h.*, d.Jobday, d.Jobtime, d.Jobstatus, d.Jobdescript, d.Reftype,
         d.Refdoc, d.Jobpersoncode, d.Jobpersonname, d.Machinelocationcode, d.Machinelocationdes
  FROM Jobhead h
  JOIN Jobstatus d ON d.Docno = h.Docno;

CREATE OR REPLACE VIEW View_open AS
  SELECT h.*, d.Item, d.Stcode, d.Stdes, d.Stitem, d.Stcount,
         d.Locationmain, d.Stcut, d.Layer, d.Box, d.Channel, d.Cuttype,
         d.Costtype, d.SNtype, d.SN, d.Quan, d.Cutquan, d.Cost,
         d.Price, d.Sumcost, d.Sumprice, d.Sttype, d.Openstatus, d.Recvstatus,
         d.Returnquan, d.Addquan, d.Stockstatus, d.Opendoc, d.Openitem, d.Openstcode,
         d.Porefer, d.Recvrefer, d.Refdoc, d.RefID
  FROM Openhead h
  JOIN Opendetail d ON d.Docno = h.Docno;

CREATE OR REPLACE VIEW View_opentool AS
  SELECT h.*, d.Item, d.Toolcode, d.Tooldes, d.Toolitem, d.Toolcount,
         d.Locationmain, d.Toolcut, d.Cuttype, d.Toolsntype, d.SN, d.Quan,
         d.Cutquan, d.Cost, d.Sumcost, d.Returnquan, d.Addquan, d.Stockstatus
  FROM Opentoolhead h
  JOIN Opentooldetail d ON d.Docno = h.Docno;

CREATE OR REPLACE VIEW View_PD AS
  SELECT h.*, d.Machinelocationcode, d.JobNo, d.Arcode, d.Arname, d.Artel,
         d.Arfax, d.Armobile, d.Aremail, d.Pdcode, d.Brandcode, d.Pdclass,
         d.Machineno, d.Currstatus, d.Comments
  FROM PDhead h
  JOIN PDdetail d ON d.Docno = h.Docno;

CREATE OR REPLACE VIEW View_po AS
  SELECT h.*, d.Item, d.Stcode, d.Stdes, d.Stitem, d.Stcount,
         d.Locationmain, d.Stcut, d.Layer, d.Box, d.Channel, d.Cuttype,
         d.Costtype, d.SNtype, d.SN, d.Quan, d.Addquan, d.Cost,
         d.Sumcost, d.Reduceitempercent, d.Reduceitem, d.Amount
  FROM Pohead h
  JOIN Podetail d ON d.Docno = h.Docno;

CREATE OR REPLACE VIEW View_RC AS
  SELECT h.*, d.Machinelocationcode, d.JobNo, d.Arcode, d.Arname, d.Artel,
         d.Arfax, d.Armobile, d.Aremail, d.Pdcode, d.Brandcode, d.Pdclass,
         d.Machineno, d.Currstatus, d.Comments
  FROM RChead h
  JOIN RCdetail d ON d.Docno = h.Docno;

CREATE OR REPLACE VIEW View_recv AS
  SELECT h.*, d.Item, d.Stcode, d.Stdes, d.Stitem, d.Stcount,
         d.Locationmain, d.Layer, d.Box, d.Channel, d.Stcut, d.Cuttype,
         d.Costtype, d.SNtype, d.SN, d.Quan, d.Addquan, d.Cost,
         d.Sumcost, d.Reduceitempercent, d.Reduceitem, d.Amount
  FROM Recvhead h
  JOIN Recvdetail d ON d.Docno = h.Docno;

CREATE OR REPLACE VIEW View_recvtool AS
  SELECT h.*, d.Item, d.Toolcode, d.Tooldes, d.Toolitem, d.Toolcount,
         d.Locationmain, d.Toolcut, d.Cuttype, d.Toolsntype, d.SN, d.Quan,
         d.Addquan, d.Cost, d.Sumcost
  FROM Recvtoolhead h
  JOIN Recvtooldetail d ON d.Docno = h.Docno;

CREATE OR REPLACE VIEW View_returntool AS
  SELECT h.*, d.Item, d.Toolcode, d.Tooldes, d.Toolitem, d.Toolcount,
         d.Locationmain, d.Toolcut, d.Cuttype, d.Toolsntype, d.SN, d.Quan,
         d.Addquan, d.Cost, d.Sumcost
  FROM Returntoolhead h
  JOIN Returntooldetail d ON d.Docno = h.Docno;

CREATE OR REPLACE VIEW View_sale AS
  SELECT h.*, d.Item, d.Stcode, d.Stdes, d.Stitem, d.Stcount,
         d.Locationmain, d.Layer, d.Box, d.Channel, d.Stcut, d.Cuttype,
         d.Costtype, d.SNtype, d.SN, d.Quan, d.Cutquan, d.Cost,
         d.Price, d.Sumcost, d.Sumprice, d.Reduceitempercent, d.Reduceitem, d.Amount,
         d.Sttype
  FROM Salehead h
  JOIN Saledetail d ON d.Docno = h.Docno;

CREATE OR REPLACE VIEW View_stcount AS
  SELECT m.*, c.Stitem, c.Usecount, c.Stcut, c.PriceA, c.PriceB,
         c.PriceC, c.PriceD, c.PriceE
  FROM Stcodemain m
  JOIN Stcodecount c ON c.Stcode = m.Stcode;

CREATE OR REPLACE VIEW View_stlocation AS
  SELECT m.*, l.Locationcode, l.StLayer, l.StBox, l.StChannel, l.Locationquan,
         x.Locationdes
  FROM Stcodemain m
  JOIN Stcodelocation l ON l.Stcode = m.Stcode
  LEFT JOIN Locationcode x ON x.Locationcode = l.Locationcode;

CREATE OR REPLACE VIEW View_stlocationcount AS
  SELECT m.*, c.Stitem, c.Usecount, c.Stcut, c.PriceA, c.PriceB,
         c.PriceC, c.PriceD, c.PriceE, l.Locationcode, l.StLayer, l.StBox,
         l.StChannel, l.Locationquan
  FROM Stcodemain m
  JOIN Stcodecount c ON c.Stcode = m.Stcode
  JOIN Stcodelocation l ON l.Stcode = m.Stcode;

CREATE OR REPLACE VIEW View_stsn AS
  SELECT m.*, s.Locationcode, s.SNLayer, s.SNBox, s.SNChannel, s.SN,
         s.SNstatus, x.Locationdes
  FROM Stcodemain m
  JOIN StcodeSN s ON s.Stcode = m.Stcode
  LEFT JOIN Locationcode x ON x.Locationcode = s.Locationcode;

CREATE OR REPLACE VIEW View_toolcount AS
  SELECT m.*, c.Toolitem, c.Usecount, c.Toolcut, c.Cost
  FROM Toolcodemain m
  JOIN Toolcodecount c ON c.Toolcode = m.Toolcode;

CREATE OR REPLACE VIEW View_toollocation AS
  SELECT m.*, l.Locationcode, l.Locationquan, x.Locationdes
  FROM Toolcodemain m
  JOIN Toolcodelocation l ON l.Toolcode = m.Toolcode
  LEFT JOIN Locationcode x ON x.Locationcode = l.Locationcode;

CREATE OR REPLACE VIEW View_toollocationcount AS
  SELECT m.*, c.Toolitem, c.Usecount, c.Toolcut, c.Cost, l.Locationcode,
         l.Locationquan
  FROM Toolcodemain m
  JOIN Toolcodecount c ON c.Toolcode = m.Toolcode
  JOIN Toolcodelocation l ON l.Toolcode = m.Toolcode;

CREATE OR REPLACE VIEW View_toolsn AS
  SELECT m.*, s.Locationcode, s.SN, s.SNstatus, x.Locationdes
  FROM Toolcodemain m
  JOIN ToolcodeSN s ON s.Toolcode = m.Toolcode
  LEFT JOIN Locationcode x ON x.Locationcode = s.Locationcode;
