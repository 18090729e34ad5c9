-- The bill search's tables on PostgreSQL, which stands in for the product's Oracle database. No rows ship.
create or replace function nvl(value anycompatible, fallback anycompatible) returns anycompatible
    language sql immutable as 'select coalesce(value, fallback)';

create table if not exists HOSPITALMAST (MH_CODE varchar(10) primary key, MH_NAME varchar(100), MH_DECIMAL integer not null default 2);
create table if not exists USERMAST (USER_CODE varchar(10) primary key, USER_NAME varchar(100));
create table if not exists SALUTATION (SA_CODE varchar(10) primary key, SAC_ALIAS varchar(20));
create table if not exists PATIENTMAST (PT_NO varchar(10) primary key, PTC_PTNAME varchar(100));
create table if not exists NURSPARAM (OU_CODE varchar(10) primary key, OU_LABCODE varchar(10));
create table if not exists MENUMAST (CMENU_UNIQUEID varchar(50) primary key, CMENU_MODULE varchar(10), CMENU_TYPE varchar(1));
create table if not exists USERMENU (MH_CODE varchar(10), USER_CODE varchar(10), CMENU_UNIQUEID varchar(50));
create table if not exists BILLMAST (BMC_SLNO varchar(20) primary key, MH_CODE varchar(10), OU_CODE varchar(10), BM_NO varchar(6), BMD_DATE date,
    BMC_IPOP varchar(1), BMC_CACR varchar(1), PT_NO varchar(10), SA_CODE varchar(10), PTC_NAME varchar(100),
    BMN_NETAMT numeric(14, 3), BMN_TOTTAX numeric(14, 3), BMN_TOTCESS numeric(14, 3), BMC_CANCEL varchar(1), USER_CODE varchar(10));
