-- Schema and starting rows of the template database (resource MemberForLabel), for the SQLite
-- stand-in of the Access engine. Declared types decide the .NET types of the DataTable columns:
-- INTEGER -> Int64, DOUBLE -> Double, DATETIME -> DateTime, BOOLEAN -> Boolean, TEXT -> String.
-- INTEGER PRIMARY KEY AUTOINCREMENT is an autonumber. A Yes/No column never holds NULL in Access:
-- "NOT NULL ON CONFLICT REPLACE DEFAULT 0" stores No for a NULL, as Access does.
-- Remake the file from this script (in this folder): rm -f MemberForLabel.sqlite && sqlite3 MemberForLabel.sqlite < MemberForLabel.sql

CREATE TABLE t_member (
    MEMBER_ID INTEGER PRIMARY KEY AUTOINCREMENT,
    MEMBER_TYPE BOOLEAN NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    MEMBER_NM TEXT,
    MEMBER_NM_KN TEXT,
    USE_ADR_SUB BOOLEAN NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    POST_CD1_01 TEXT,
    POST_CD1_02 TEXT,
    POST_CD2_01 TEXT,
    POST_CD2_02 TEXT,
    ADR_CITY1 TEXT,
    ADR_CITY2 TEXT,
    ADR_NUMBER1 TEXT,
    ADR_NUMBER2 TEXT,
    TEL1 TEXT,
    TEL2 TEXT,
    TEL3 TEXT,
    TEL4 TEXT,
    TEL_TYPE1 INTEGER,
    TEL_TYPE2 INTEGER,
    TEL_TYPE3 INTEGER,
    TEL_TYPE4 INTEGER,
    EMAIL1 TEXT,
    EMAIL2 TEXT,
    EMAIL3 TEXT,
    EMAIL4 TEXT,
    EMAIL_TYPE1 INTEGER,
    EMAIL_TYPE2 INTEGER,
    EMAIL_TYPE3 INTEGER,
    EMAIL_TYPE4 INTEGER,
    BIRTHDAY TEXT,
    MEMORIALDAY TEXT,
    OPTION_INT_01 INTEGER DEFAULT 0,
    OPTION_INT_02 INTEGER DEFAULT 0,
    OPTION_INT_03 INTEGER DEFAULT 0,
    OPTION_DBL_01 DOUBLE,
    OPTION_DBL_02 DOUBLE,
    OPTION_DBL_03 DOUBLE,
    OPTION_FLT_01 DOUBLE,
    OPTION_FLT_02 DOUBLE,
    OPTION_FLT_03 DOUBLE,
    OPTION_STR_01 TEXT,
    OPTION_STR_02 TEXT,
    OPTION_STR_03 TEXT,
    OPTION_BLN_01 BOOLEAN NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    OPTION_BLN_02 BOOLEAN NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    OPTION_DT_01 DATETIME,
    OPTION_DT_02 DATETIME,
    REMARKS1 TEXT,
    REMARKS2 TEXT,
    DELETED_FLG INTEGER DEFAULT 0,
    REGISTER_TIME DATETIME,
    UPDATE_TIME DATETIME
);

-- The label text saved for a member on the label tab.
CREATE TABLE t_label_address (
    LABEL_ADDRESS_ID INTEGER PRIMARY KEY AUTOINCREMENT,
    MEMBER_ID INTEGER,
    POST_CD TEXT,
    ADDRESS1 TEXT,
    ADDRESS2 TEXT,
    NAME1 TEXT,
    NAME2 TEXT,
    OPTION_INT_01 INTEGER,
    OPTION_INT_02 INTEGER,
    OPTION_INT_03 INTEGER,
    OPTION_DBL_01 DOUBLE,
    OPTION_DBL_02 DOUBLE,
    OPTION_DBL_03 DOUBLE,
    OPTION_FLT_01 DOUBLE,
    OPTION_FLT_02 DOUBLE,
    OPTION_FLT_03 DOUBLE,
    OPTION_STR_01 TEXT,
    OPTION_STR_02 TEXT,
    OPTION_STR_03 TEXT,
    OPTION_BLN_01 BOOLEAN NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    OPTION_BLN_02 BOOLEAN NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    DELETED_FLG INTEGER DEFAULT 0,
    REGISTER_TIME DATETIME,
    UPDATE_TIME DATETIME
);

CREATE TABLE t_name_seal (
    NAME_SEAL_ID INTEGER PRIMARY KEY AUTOINCREMENT,
    NAME_SEAL_NM TEXT,
    NAME_SEAL_KN TEXT,
    NAME_SEAL_TYPE INTEGER,
    OPTION_INT_01 INTEGER,
    OPTION_INT_02 INTEGER,
    OPTION_INT_03 INTEGER,
    OPTION_DBL_01 DOUBLE,
    OPTION_DBL_02 DOUBLE,
    OPTION_DBL_03 DOUBLE,
    OPTION_FLT_01 DOUBLE,
    OPTION_FLT_02 DOUBLE,
    OPTION_FLT_03 DOUBLE,
    OPTION_STR_01 TEXT,
    OPTION_STR_02 TEXT,
    OPTION_STR_03 TEXT,
    OPTION_BLN_01 BOOLEAN NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    OPTION_BLN_02 BOOLEAN NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    OPTION_DT_01 DATETIME,
    OPTION_DT_02 DATETIME,
    REMARKS1 TEXT,
    REMARKS2 TEXT,
    DELETED_FLG INTEGER DEFAULT 0,
    REGISTER_TIME DATETIME,
    UPDATE_TIME DATETIME
);

-- Lookup tables: the combo boxes list NM in ID order and store the list index + 1 as the ID.
CREATE TABLE t_name_seal_type (ID INTEGER PRIMARY KEY AUTOINCREMENT, NM TEXT);
CREATE TABLE t_tel_type (ID INTEGER PRIMARY KEY AUTOINCREMENT, NM TEXT);
CREATE TABLE t_mail_type (ID INTEGER PRIMARY KEY AUTOINCREMENT, NM TEXT);

CREATE TABLE t_settings (ID INTEGER PRIMARY KEY AUTOINCREMENT, NM TEXT, VAL TEXT);

-- Label sheets: presets (PRESET 1) and the user's custom sheets. Lengths are in millimetres.
CREATE TABLE t_sheet_spec (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    PRESET BOOLEAN NOT NULL ON CONFLICT REPLACE DEFAULT 0,
    MAKER TEXT,
    TYPE TEXT,
    COUNT_HORIZONTAL INTEGER,
    COUNT_VERTICAL INTEGER,
    MARGIN_LEFT DOUBLE,
    MARGIN_TOP DOUBLE,
    MARGIN_HORIZONTAL DOUBLE,
    MARGIN_VERTICAL DOUBLE,
    LABEL_WIDTH DOUBLE,
    LABEL_HEIGHT DOUBLE,
    DELETED_FLG INTEGER DEFAULT 0
);

-- Post codes (7 digits, no hyphen). ORGANIZATION_CODE is the local government code.
CREATE TABLE t_address (
    ID INTEGER PRIMARY KEY AUTOINCREMENT,
    POST_CODE TEXT,
    PREFECTURE TEXT,
    CITY TEXT,
    TOWN TEXT,
    ORGANIZATION_CODE TEXT
);
CREATE INDEX t_address_post_code ON t_address (POST_CODE);
CREATE INDEX t_address_prefecture_city ON t_address (PREFECTURE, CITY);

CREATE TABLE t_prefecture (ID INTEGER PRIMARY KEY AUTOINCREMENT, NM TEXT);

INSERT INTO t_tel_type (ID, NM) VALUES
    (1, '自宅電話番号'), (2, '携帯電話番号'), (3, '自宅FAX番号'), (4, '勤務先電話番号'),
    (5, '勤務先FAX番号'), (6, '勤務先携帯電話番号'), (7, 'その他電話番号'), (8, 'その他FAX番号'), (9, 'その他');

INSERT INTO t_mail_type (ID, NM) VALUES
    (1, '自宅メールアドレス'), (2, '携帯メールアドレス'), (3, '勤務先メールアドレス'), (4, '勤務先携帯メールアドレス'),
    (5, 'その他メールアドレス'), (6, 'その他');

INSERT INTO t_name_seal_type (ID, NM) VALUES
    (1, '個人'), (2, '家族'), (3, '学校'), (4, '会社'), (5, '団体'), (6, 'その他');

-- The A4 sheet of 2 x 6 labels that Utilities' print defaults describe.
INSERT INTO t_sheet_spec (ID, PRESET, MAKER, TYPE, COUNT_HORIZONTAL, COUNT_VERTICAL, MARGIN_LEFT, MARGIN_TOP,
                          MARGIN_HORIZONTAL, MARGIN_VERTICAL, LABEL_WIDTH, LABEL_HEIGHT, DELETED_FLG) VALUES
    (1, 1, '汎用', 'A4 12面', 2, 6, 18.6, 21.2, 0, 0, 86.4, 42.3, 0);

INSERT INTO t_prefecture (ID, NM) VALUES
    (1, '北海道'), (2, '青森県'), (3, '岩手県'), (4, '宮城県'), (5, '秋田県'), (6, '山形県'), (7, '福島県'),
    (8, '茨城県'), (9, '栃木県'), (10, '群馬県'), (11, '埼玉県'), (12, '千葉県'), (13, '東京都'), (14, '神奈川県'),
    (15, '新潟県'), (16, '富山県'), (17, '石川県'), (18, '福井県'), (19, '山梨県'), (20, '長野県'), (21, '岐阜県'),
    (22, '静岡県'), (23, '愛知県'), (24, '三重県'), (25, '滋賀県'), (26, '京都府'), (27, '大阪府'), (28, '兵庫県'),
    (29, '奈良県'), (30, '和歌山県'), (31, '鳥取県'), (32, '島根県'), (33, '岡山県'), (34, '広島県'), (35, '山口県'),
    (36, '徳島県'), (37, '香川県'), (38, '愛媛県'), (39, '高知県'), (40, '福岡県'), (41, '佐賀県'), (42, '長崎県'),
    (43, '熊本県'), (44, '大分県'), (45, '宮崎県'), (46, '鹿児島県'), (47, '沖縄県');

-- A few real post codes so the post-code jobs have data; the full post-code list is not shipped.
INSERT INTO t_address (POST_CODE, PREFECTURE, CITY, TOWN, ORGANIZATION_CODE) VALUES
    ('1000001', '東京都', '千代田区', '千代田', '13101'),
    ('1000014', '東京都', '千代田区', '永田町', '13101'),
    ('1040061', '東京都', '中央区', '銀座', '13102'),
    ('1600022', '東京都', '新宿区', '新宿', '13104'),
    ('1500002', '東京都', '渋谷区', '渋谷', '13113'),
    ('2310023', '神奈川県', '横浜市中区', '山下町', '14104'),
    ('4600008', '愛知県', '名古屋市中区', '栄', '23106'),
    ('5300001', '大阪府', '大阪市北区', '梅田', '27127'),
    ('8120011', '福岡県', '福岡市博多区', '博多駅前', '40132');
