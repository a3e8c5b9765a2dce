-- Tables the product data edit screen reads and writes.

CREATE TABLE T070PdtMst (
    com_member_id         varchar(10) NOT NULL,
    com_pc_id             varchar(10) NOT NULL,
    login_group_id        varchar(10) NOT NULL,
    login_user_id         varchar(10) NOT NULL,
    shohin_cd             varchar(20) NOT NULL,
    shohin_nm             varchar(50),
    shohin_kn             varchar(50),
    size_kbn              varchar(10),
    shohin_suryo          integer,
    shohin_jyuryo         integer,
    shohin_tanka          integer,
    horei_sbt             varchar(1),
    kakitome_security_sbt varchar(1),
    over_25kg_kbn         varchar(1),
    waremono_kbn          varchar(1),
    namamono_kbn          varchar(1),
    binrui_kbn            varchar(1),
    sakasama_ng_kbn       varchar(1),
    shitadumi_ng_kbn      varchar(1),
    trans_shohin_suryo    integer,
    trans_yuso_kosu       integer,
    saki_commember_id     varchar(10),
    saki_pc_id            varchar(10),
    saki_login_user_id    varchar(10),
    shohin_biko01         varchar(50),
    shohin_biko02         varchar(50),
    shohin_biko03         varchar(50),
    shohin_biko04         varchar(50),
    shohin_biko05         varchar(50),
    shohin_biko06         varchar(50),
    shohin_biko07         varchar(50),
    shohin_biko08         varchar(50),
    shohin_biko09         varchar(50),
    shohin_biko10         varchar(50),
    del_kbn               char(1) NOT NULL DEFAULT '0',
    toroku_ymd            timestamp,
    koshin_login_group_id varchar(10),
    koshin_login_user_id  varchar(10),
    koshin_ymd            timestamp,
    tax_rate_kbn          char(2),
    PRIMARY KEY (com_member_id, com_pc_id, login_group_id, login_user_id, shohin_cd)
);

-- Components of a set product (setshohin_cd), in entry_seq order.
CREATE TABLE T070GrpPdtMst (
    com_member_id         varchar(10) NOT NULL,
    com_pc_id             varchar(10) NOT NULL,
    login_group_id        varchar(10) NOT NULL,
    login_user_id         varchar(10) NOT NULL,
    setshohin_cd          varchar(20) NOT NULL,
    yuso_kosu             integer,
    entry_seq             integer NOT NULL,
    shohin_cd             varchar(20) NOT NULL,
    shohin_suryo          integer,
    del_kbn               char(1) NOT NULL DEFAULT '0',
    toroku_ymd            timestamp,
    koshin_login_group_id varchar(10),
    koshin_login_user_id  varchar(10),
    koshin_ymd            timestamp,
    PRIMARY KEY (com_member_id, com_pc_id, login_group_id, login_user_id, setshohin_cd, entry_seq)
);

-- Rows a list screen stages for another screen: sort_seq is the page, value01-05 the product key.
CREATE TABLE T070WrkTblFwdDat (
    machine_id varchar(50) NOT NULL,
    process_id varchar(20) NOT NULL,
    sort_seq   integer     NOT NULL,
    value01    varchar(50),
    value02    varchar(50),
    value03    varchar(50),
    value04    varchar(50),
    value05    varchar(50),
    PRIMARY KEY (machine_id, process_id, sort_seq)
);

CREATE TABLE T070CodMst (
    syscode1 varchar(20) NOT NULL,
    code_no  char(2)     NOT NULL,
    code_nm  varchar(50),
    sort_seq integer     NOT NULL DEFAULT 0,
    del_kbn  char(1)     NOT NULL DEFAULT '0',
    PRIMARY KEY (syscode1, code_no)
);

-- Destination members linked to a member.
CREATE TABLE T070MemberHndlngPlcLnkage (
    com_member_id      varchar(10) NOT NULL,
    saki_commember_id  varchar(10) NOT NULL,
    saki_pc_id         varchar(10) NOT NULL,
    saki_login_user_id varchar(10) NOT NULL,
    saki_member_nm     varchar(50),
    sort_seq           integer     NOT NULL DEFAULT 0,
    PRIMARY KEY (com_member_id, saki_commember_id, saki_pc_id, saki_login_user_id)
);

-- Open ('1') or collapsed ('0') state of a screen's group boxes, per machine.
CREATE TABLE T070WrkToggleState (
    machine_id varchar(50) NOT NULL,
    form_id    varchar(20) NOT NULL,
    box_name   varchar(50) NOT NULL,
    toggle_kbn char(1)     NOT NULL,
    PRIMARY KEY (machine_id, form_id, box_name)
);
