-- The tables that the emergency access page reads and writes, with seed rows.

CREATE TABLE users (
    UserID serial PRIMARY KEY,
    UserName text NOT NULL UNIQUE,
    FirstName text NOT NULL,
    Surname text NOT NULL
);

CREATE TABLE securityadminroles (
    UserID integer NOT NULL REFERENCES users,
    Role text NOT NULL,
    PRIMARY KEY (UserID, Role)
);

CREATE TABLE systemsettings (
    PasswordMaskingLength integer NOT NULL DEFAULT 0,
    CSSStyling text NOT NULL DEFAULT ''
);

CREATE TABLE emergencyaccess (
    EA_Password text NOT NULL
);

CREATE TABLE passwordgenerators (
    PasswordGeneratorID integer PRIMARY KEY,
    PG_IncludeAlphaSpecial boolean NOT NULL,
    PG_IncludeWordPhrases boolean NOT NULL,
    PG_MinLength integer NOT NULL,
    PG_MaxLength integer NOT NULL,
    PG_LowerCaseChars boolean NOT NULL,
    PG_UpperCaseChars boolean NOT NULL,
    PG_NumericChars boolean NOT NULL,
    PG_HigherAlphaRatio boolean NOT NULL,
    PG_AmbiguousChars boolean NOT NULL,
    PG_SpecialChars boolean NOT NULL,
    PG_SpecialCharsText text NOT NULL,
    PG_BracketChars boolean NOT NULL,
    PG_BracketCharsText text NOT NULL,
    PG_GeneratePattern boolean NOT NULL,
    PG_Pattern text NOT NULL,
    PG_NumberOfWords integer NOT NULL,
    PG_MaximumWordLength integer NOT NULL,
    PG_PrefixAppendWords text NOT NULL,
    PG_SeparateWordsWith text NOT NULL
);

CREATE TABLE auditing (
    AuditID serial PRIMARY KEY,
    AuditDate timestamp NOT NULL,
    UserID integer,
    Activity text NOT NULL,
    Description text NOT NULL,
    PasswordListID integer NOT NULL,
    PasswordID integer NOT NULL
);

INSERT INTO users (UserName, FirstName, Surname) VALUES ('admin', 'Ada', 'Admin'), ('user', 'Uma', 'User');
INSERT INTO securityadminroles SELECT UserID, 'PS Emergency Access' FROM users WHERE UserName = 'admin';
INSERT INTO systemsettings (PasswordMaskingLength, CSSStyling) VALUES (0, '');
INSERT INTO emergencyaccess (EA_Password) VALUES ('Emergency-2026');
INSERT INTO passwordgenerators VALUES (0, true, false, 12, 20, true, true, true, false, false, true, '!@#$%^&*', false, '[]{}()<>',
    false, 'ulnn-ssnb', 3, 8, '0123456789', '-');
