-- Fensaro_SysAll: the user-scope database that Miritor names with three-part names (Fensaro_SysAll.dbo.UserD:
-- which organisation codes a user (Id) may see, by level Sath), read over the company connection.

CREATE TABLE [dbo].[UserD] (
    [code_a] char(10) NULL,
    [id] int NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [Sath] nvarchar(50) NULL
)
GO
