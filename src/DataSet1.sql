-- ｱﾙﾊﾞﾑ用: the album table that ｱﾙﾊﾞﾑ用TableAdapter fills (one row a photo slot, three a page).
CREATE TABLE [ｱﾙﾊﾞﾑ用] (
    [ID] NCHAR(10) NOT NULL PRIMARY KEY,
    [No] NCHAR(10) NULL,
    [タイトル] TEXT NULL,
    [文章] TEXT NULL,
    [写真] IMAGE NULL
);
