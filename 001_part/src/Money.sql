-- The database Money.ZensaZo (SQLite), made by the build with sqlite3 where it is absent.
-- BIT, DATETIME and CURRENCY read back as Boolean, Date and Decimal; dates are stored as 'yyyy-MM-dd',
-- and a true BIT as -1 (false 0), as Jet stores Yes/No.
-- Names compare without case, as Jet compares text.
PRAGMA foreign_keys = ON;
BEGIN;
CREATE TABLE Admin (
    UserName TEXT NOT NULL COLLATE NOCASE PRIMARY KEY,
    UserPassword TEXT NOT NULL,          -- uppercase hex MD5 of the ASCII password
    AccountBookID INTEGER NOT NULL DEFAULT 0,   -- default book, 0 for none
    UserLoginTimes INTEGER NOT NULL DEFAULT 0,
    UserLastLogin DATETIME,
    UserLookAndFeel TEXT NOT NULL DEFAULT 'WindowsXP'
);
CREATE TABLE AccountBook (
    AccountBookID INTEGER PRIMARY KEY AUTOINCREMENT,
    AccountBookName TEXT NOT NULL COLLATE NOCASE,
    AccountBalance CURRENCY NOT NULL DEFAULT 0,
    AccountBookMemo TEXT,
    IsBalance BIT NOT NULL DEFAULT 0
);
CREATE TABLE Type (
    TypeID INTEGER PRIMARY KEY AUTOINCREMENT,
    TypeName TEXT NOT NULL COLLATE NOCASE,
    InOut BIT NOT NULL DEFAULT 0,        -- true (-1): income, false (0): expense
    TypeMemo TEXT,
    TypeDefault CURRENCY NOT NULL DEFAULT 0
);
CREATE TABLE Account (
    AccountID INTEGER PRIMARY KEY AUTOINCREMENT,
    AccountDate DATETIME NOT NULL,
    AccountSum CURRENCY NOT NULL DEFAULT 0,
    AccountMemo TEXT,
    TypeID INTEGER NOT NULL REFERENCES Type ON DELETE CASCADE,
    AccountBookID INTEGER NOT NULL REFERENCES AccountBook ON DELETE CASCADE,
    AccountRecordDate DATETIME NOT NULL DEFAULT (datetime('now', 'localtime'))
);
CREATE VIEW viewAccountDetail AS
SELECT Account.AccountID, Account.AccountDate, Account.AccountSum, Account.AccountMemo,
       Account.TypeID, Account.AccountBookID, Account.AccountRecordDate,
       Type.TypeName, Type.InOut, AccountBook.AccountBookName, AccountBook.IsBalance
FROM Account
JOIN Type ON Type.TypeID = Account.TypeID
JOIN AccountBook ON AccountBook.AccountBookID = Account.AccountBookID;

INSERT INTO AccountBook (AccountBookName, AccountBalance, AccountBookMemo) VALUES ('日常记帐本', 0, '');
INSERT INTO Admin (UserName, UserPassword, AccountBookID) VALUES ('admin', '21232F297A57A5A743894A0E4A801FC3', 1);
INSERT INTO Type (TypeName, InOut, TypeMemo, TypeDefault) VALUES
    ('工资', -1, '', 0), ('奖金', -1, '', 0), ('其他收入', -1, '', 0),
    ('餐饮', 0, '', 0), ('交通', 0, '', 0), ('购物', 0, '', 0),
    ('住房', 0, '', 0), ('通讯', 0, '', 0), ('其他支出', 0, '', 0);
COMMIT;
