-- The tables the program and its stand-ins use (SQLite stands in for the product's database server).
CREATE TABLE T070CliMst (
  com_member_id TEXT, com_pc_id TEXT, login_group_id TEXT, login_user_id TEXT,
  kokyaku_goirai_sbt TEXT, kokyaku_otodoke_sbt TEXT, kokyaku_syuka_sbt TEXT, kokyaku_long_seq TEXT,
  kokyaku1_nm TEXT, kokyaku2_nm TEXT, kokyakukana1_kn TEXT, kokyakukana2_kn TEXT, keisho_kbn TEXT,
  kokyaku_adr1 TEXT, kokyaku_adr2 TEXT, kokyaku_adr3 TEXT, kokyaku_tel TEXT, kokyaku_zip TEXT,
  kokyaku_intel TEXT, kokyaku_fax TEXT, kokyaku_jis TEXT, kiji1 TEXT, kiji2 TEXT,
  yubin_sbt TEXT, horei_sbt TEXT, motochaku_sbt TEXT, daibiki_sbt TEXT, print_no TEXT,
  mail1_adr TEXT, mail1_sbt TEXT, mail2_adr TEXT, mail2_sbt TEXT, kokyaku_key_cd TEXT,
  todokehagaki_kbn TEXT, todokemail_kbn TEXT, haitatsumail_kbn TEXT, saihaitatsumail_kbn TEXT,
  kyokudomemail_kbn TEXT, niokurishiji_kbn TEXT, haitatsujikan_kbn TEXT, syukajikan_kbn TEXT,
  haitatsudome_kbn TEXT, kyokudome_kbn TEXT,
  saki_com_member_id TEXT, saki_com_pc_id TEXT, saki_login_user_id TEXT,
  kokyaku_biko01 TEXT, kokyaku_biko02 TEXT, kokyaku_biko03 TEXT, kokyaku_biko04 TEXT, kokyaku_biko05 TEXT,
  kokyaku_biko06 TEXT, kokyaku_biko07 TEXT, kokyaku_biko08 TEXT, kokyaku_biko09 TEXT, kokyaku_biko10 TEXT,
  del_kbn TEXT, toroku_ymd TEXT, koshin_login_group_id TEXT, koshin_login_user_id TEXT, koshin_ymd TEXT);

-- The customers paged in update mode: value01 is a kokyaku_long_seq, sort_seq the page (from 0).
CREATE TABLE T070WrkTblFwdDat (machine_id TEXT, process_id TEXT, sort_seq INTEGER, value01 TEXT);

CREATE TABLE T070GrpDlivryPlcMst (
  com_member_id TEXT, com_pc_id TEXT, login_group_id TEXT, login_user_id TEXT,
  todoke_group_cd TEXT, todoke_group_nm TEXT, sort_seq INTEGER, kokyaku_long_cd TEXT,
  del_kbn TEXT, toroku_ymd TEXT, koshin_login_group_id TEXT, koshin_login_user_id TEXT, koshin_ymd TEXT);

-- The code master: the codes of each kind (KBN_NAME of a combo).
CREATE TABLE T070SysCodMst (kbn_name TEXT, code_no TEXT, code_nm TEXT, sort_no INTEGER);

-- The print numbers; an empty attribute fits any choice.
CREATE TABLE T070PrtLblCnfMst (
  comprint_no TEXT, report_type_nm TEXT, convenience_uketori_kbn TEXT, input_kbn TEXT,
  motochaku_sbt TEXT, daibiki_sbt TEXT, horei_sbt TEXT, goirai_todokehagaki_kbn TEXT, haitatsushitei_zon_kbn TEXT);

CREATE TABLE T070MemberHndlngPlcLnkageDic (
  com_member_id TEXT, saki_com_member_id TEXT, saki_com_pc_id TEXT, saki_login_user_id TEXT, saki_login_user_nm TEXT);

CREATE TABLE T070WrkToggleState (login_user_id TEXT, form_id TEXT, box_nm TEXT, open_flg TEXT);

CREATE TABLE T070Numbering (numbering_key TEXT, no INTEGER);

-- The postal list; AdrCod is the 11-digit address code (first two digits: the prefecture).
CREATE TABLE T021PostalCodeList (
  PslNum TEXT, AllPfcNme TEXT, D20CtyDivWadTwnVlgNme TEXT, LclAdrNme TEXT, D62AzaChoumeNme TEXT,
  LrgLotCliNme TEXT, LrgLotCliSglBytKanNme TEXT, LclPbcBdyCod TEXT, AdrCod TEXT);

CREATE TABLE T070AtcMst (com_member_id TEXT, kiji_cd TEXT, kiji_nm TEXT);

-- The phone directory.
CREATE TABLE T021TelCodeList (
  telno TEXT, tel_eda TEXT, post_no TEXT, name_kj TEXT, adrs1_kj TEXT, adrs2_kj TEXT, adrs1_kn TEXT, adrs2_kn TEXT);
