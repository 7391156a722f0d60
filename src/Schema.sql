-- The database of the User Group Wise Settings page. Users, locations and beds are kept by other
-- modules of the hospital system; the page saves which of them each user is assigned.
CREATE TABLE USER_PROFILE (
    UserCode TEXT PRIMARY KEY,
    UserName TEXT NOT NULL,
    Active   TEXT NOT NULL DEFAULT 'Y'
);

CREATE TABLE HK_LOCATION (
    HL_CODE  INTEGER PRIMARY KEY,
    LOCATION TEXT NOT NULL,
    BUILDING TEXT NOT NULL,
    FLOOR    TEXT NOT NULL
);

CREATE TABLE BED_MASTER (
    BD_CODE TEXT PRIMARY KEY,
    NS      TEXT NOT NULL,
    BDC_NO  TEXT NOT NULL
);

-- One row a location or a bed assigned to a user: HL_CODE or BD_CODE is set, the other null.
CREATE TABLE HK_USER_GROUP_SETTINGS (
    USERCODE TEXT NOT NULL REFERENCES USER_PROFILE (UserCode),
    HL_CODE  INTEGER REFERENCES HK_LOCATION (HL_CODE),
    BD_CODE  TEXT REFERENCES BED_MASTER (BD_CODE)
);
