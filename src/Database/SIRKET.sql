-- Company database (SIRKET): every table and column that RenriRen's SQL touches.
-- Dates are sent as 'yyyyMMdd' text, '' meaning no date (stored as 1900-01-01); flags as 'True'/'False' or '-1'/'0';
-- amounts as text with a dot. The forms show 01.01.1900 as a blank date.

CREATE TABLE TARC_BILGILERI (
    ARACID int IDENTITY(1,1) PRIMARY KEY,
    ARACCINSI nvarchar(50) NULL,
    DURUMU nvarchar(50) NULL,
    PLAKA nvarchar(20) NULL,
    MARKA nvarchar(100) NULL,
    MODEL nvarchar(100) NULL,
    YIL int NULL,
    YAKITTURU nvarchar(50) NULL,
    HGSNO nvarchar(50) NULL,
    DEMIRBASHESNO nvarchar(50) NULL,
    RUHVERILDIGITAR datetime NULL,
    RUHVERILDIGIYER nvarchar(100) NULL,
    RUHTESCILNO nvarchar(50) NULL,
    RUHTESCILTAR datetime NULL,
    RUHMOTORNO nvarchar(50) NULL,
    RUHARACTIPI nvarchar(50) NULL,
    RUHILKMUAYENETAR datetime NULL,
    RUHURETIM nvarchar(50) NULL,
    RUHKULLANIMTURU nvarchar(50) NULL,
    RUHKULLANIMARACI nvarchar(50) NULL,
    RUHSERINO nvarchar(50) NULL,
    RUHDAIRE nvarchar(100) NULL,
    RUHTRAFIGECIKISTAR datetime NULL,
    RUHNETAGIRLIK decimal(18,2) NULL,
    RUHAZAMIAGIRLIK decimal(18,2) NULL,
    RUHROMORKAGIRLIK decimal(18,2) NULL,
    SATCARUNVAN nvarchar(200) NULL,
    SATCARYETKILI nvarchar(100) NULL,
    SATCARCEPNO nvarchar(50) NULL,
    SATCARADRES nvarchar(500) NULL,
    SATCARTEL nvarchar(50) NULL,
    SATCARFAX nvarchar(50) NULL,
    SATALINMATAR datetime NULL,
    SATEVRAKNO nvarchar(50) NULL,
    SATFIYAT decimal(18,2) NULL,
    SATMASRAF decimal(18,2) NULL,
    SATGARANTIBAS datetime NULL,
    SATGARANTIBIT datetime NULL,
    SATKM int NULL,
    SATKMTAR datetime NULL,
    SATNOT nvarchar(max) NULL,
    ARACNOT nvarchar(max) NULL,
    VITES nvarchar(50) NULL,
    OZKOD1 nvarchar(50) NULL,
    OZKOD2 nvarchar(50) NULL,
    OZKOD3 nvarchar(50) NULL,
    SASINO nvarchar(50) NULL
)

CREATE TABLE TARC_ARACLOG (
    ARACLOGID int IDENTITY(1,1) PRIMARY KEY,
    ARACLOGARACID int NULL,
    ARACLOGKONU int NULL,
    ARACLOGKULKOD nvarchar(50) NULL,
    ARACLOGKULADI nvarchar(100) NULL,
    ARACLOGTAR datetime NULL
)

-- Photos of vehicles (RESIMKONU 1) and drivers (RESIMKONU 2) of module 120, in RESIMITEMNO order.
CREATE TABLE RESIMLER (
    RESIMID int IDENTITY(1,1) PRIMARY KEY,
    RESIMMODUL int NULL,
    RESIMKONU int NULL,
    RESIMTIP int NULL,
    RESIMREFNO int NULL,
    RESIMITEMNO int NULL,
    RESIMDETAY varbinary(max) NULL,
    RESIMACIKLAMA nvarchar(200) NULL,
    RESIMKOD nvarchar(50) NULL
)

-- TIP: 1 Sigorta, 2 Kasko.
CREATE TABLE TARC_SIGORTA (
    ID int IDENTITY(1,1) PRIMARY KEY,
    ARACID int NULL,
    TIP int NULL,
    BASTAR datetime NULL,
    BITTAR datetime NULL,
    POLICENO nvarchar(50) NULL,
    FIRMA nvarchar(200) NULL,
    ACIKLAMA nvarchar(500) NULL,
    TUTAR decimal(18,2) NULL
)

-- DONEM: the year; TIPI: 1 or 2 (installment).
CREATE TABLE TARC_MTV (
    MTVID int IDENTITY(1,1) PRIMARY KEY,
    ARACID int NULL,
    DONEM int NULL,
    TIPI int NULL,
    ACIKLAMA nvarchar(500) NULL,
    ODENDI bit NULL,
    ODEMETURU nvarchar(50) NULL,
    TUTAR decimal(18,2) NULL
)

-- CEZA_MADDESI holds the CEZA_ID of TARC_TAN_CEZAMAD.
CREATE TABLE TARC_CEZA (
    CEZA_ID int IDENTITY(1,1) PRIMARY KEY,
    ARAC_ID int NULL,
    CEZA_TAR datetime NULL,
    CEZA_NO nvarchar(50) NULL,
    CEZA_TEBLIGTAR datetime NULL,
    CEZA_TUTAR decimal(18,2) NULL,
    CEZA_SURUCU nvarchar(100) NULL,
    CEZA_ACIKLAMA nvarchar(500) NULL,
    CEZA_MADDESI int NULL,
    CEZA_ODENDI bit NULL,
    CEZA_ODEMETAR datetime NULL,
    CEZA_ODEMENO nvarchar(50) NULL,
    CEZA_ODEMETURU nvarchar(50) NULL,
    CEZA_ODEMETUTAR decimal(18,2) NULL
)

-- Traffic-fine articles offered on the fine tab.
CREATE TABLE TARC_TAN_CEZAMAD (
    CEZA_ID int IDENTITY(1,1) PRIMARY KEY,
    CEZA_MADDE nvarchar(50) NULL,
    CEZA_ACIKLAMA nvarchar(500) NULL
)

-- Inspections (TUV).
CREATE TABLE TARC_TUV (
    TUVID int IDENTITY(1,1) PRIMARY KEY,
    TUVARACID int NULL,
    TUVTAR datetime NULL,
    TUVBITTAR datetime NULL,
    TUVTUTAR decimal(18,2) NULL,
    TUVKUSUR nvarchar(500) NULL,
    TUVSONUC nvarchar(200) NULL
)

-- Maintenance slips and their lines (BAKHARFISID = BAKFISID).
CREATE TABLE TARC_BAKFIS (
    BAKFISID int IDENTITY(1,1) PRIMARY KEY,
    BAKFISARACID int NULL,
    BAKFISTAR datetime NULL,
    BAKFISCARKOD nvarchar(50) NULL,
    BAKFISCARUNVAN nvarchar(200) NULL,
    BAKFISKM int NULL,
    BAKFISACIKLAMA nvarchar(500) NULL,
    BAKFISEVRAKNO nvarchar(50) NULL
)

CREATE TABLE TARC_BAKHAR (
    BAKHARID int IDENTITY(1,1) PRIMARY KEY,
    BAKHARFISID int NULL,
    BAKHARMASRAF nvarchar(100) NULL,
    BAKHARACIKLAMA nvarchar(500) NULL,
    BAKHARTUTAR decimal(18,2) NULL
)

-- Trips: the SFR* columns belong to frm_arac's trip tab (times SFRCIKISSAAT/SFRDONUSSAAT as text "08:30",
-- staff as TIK_PERSONEL PERIDs; a trip not yet back has SFRDONUSTAR 1900-01-01), the others to FrmSefer
-- (keyed by the plate text; staff by name).
CREATE TABLE TARC_SEFER (
    SFRID int IDENTITY(1,1) PRIMARY KEY,
    ARACID int NULL,
    SFRCIKISTAR datetime NULL,
    SFRCIKISSAAT nvarchar(10) NULL,
    SFRCIKISKM int NULL,
    SFRDONUSTAR datetime NOT NULL DEFAULT (''),
    SFRDONUSSAAT nvarchar(10) NULL,
    SFRDONUSKM int NULL,
    SFRTPLMKM int NULL,
    SFRTPLMSURE nvarchar(50) NULL,
    SFRGOREVYERI nvarchar(200) NULL,
    SFRGOREVLENDIREN int NULL,
    SFRGOREVLI int NULL,
    SFRACIKLAMA nvarchar(500) NULL,
    ARACPLAKA nvarchar(20) NULL,
    CIKISTAR datetime NULL,
    DONUSTAR datetime NULL,
    TOPLAMSURE nvarchar(50) NULL,
    CIKISKM int NULL,
    DONUSKM int NULL,
    TOPLAMKM int NULL,
    GOREVYER nvarchar(200) NULL,
    GOREVLENDIREN nvarchar(100) NULL,
    GOREVLI nvarchar(100) NULL,
    ACIKLAMA nvarchar(500) NULL
)

-- Drivers. PERPSIKOTEKNIK is sent as '-1' / '0'.
CREATE TABLE TARC_SOFOR (
    PERID int IDENTITY(1,1) PRIMARY KEY,
    PERADISOYADI nvarchar(100) NULL,
    PERTCNO nvarchar(20) NULL,
    PERDOGUMYERI nvarchar(100) NULL,
    PERDOGUMTAR datetime NULL,
    PERBABAADI nvarchar(100) NULL,
    PERANNEADI nvarchar(100) NULL,
    PERCINSIYET nvarchar(20) NULL,
    PERMEDENIHAL nvarchar(20) NULL,
    PERADRES1 nvarchar(500) NULL,
    PERADRES2 nvarchar(500) NULL,
    PERADRESIL nvarchar(50) NULL,
    PERADRESILCE nvarchar(50) NULL,
    PERTEL1 nvarchar(50) NULL,
    PERTEL2 nvarchar(50) NULL,
    PEREHLSINIFI nvarchar(20) NULL,
    PEREHLNO nvarchar(50) NULL,
    PERVERILDIGIYER nvarchar(100) NULL,
    PERVERILISTAR datetime NULL,
    PERKANGRUBU nvarchar(20) NULL,
    PERSRC nvarchar(20) NULL,
    PERSRC2 nvarchar(20) NULL,
    PERSRCNO nvarchar(50) NULL,
    PERSRCNO2 nvarchar(50) NULL,
    PERPSIKOTEKNIK bit NULL,
    PERPSIKOGECERLILIKTAR datetime NULL,
    PERSERTIFIKANO nvarchar(50) NULL,
    PERISEGIRISTAR datetime NULL,
    PERAYRILISTAR datetime NULL,
    PERNETMAAS decimal(18,2) NULL,
    PERILKKULKOD nvarchar(50) NULL,
    PERILKTAR datetime NULL,
    PERSONKULKOD nvarchar(50) NULL,
    PERSONTAR datetime NULL,
    PERRAPORTAR datetime NULL
)

-- Current accounts (suppliers) looked up by code and title.
CREATE TABLE CARKART (
    CARKOD nvarchar(50) NOT NULL PRIMARY KEY,
    CARUNVAN nvarchar(200) NULL
)
