-- FensaroCompanyImage: template of the attachment database <company database>Image
-- (calriro's FunQryImage / Fensaro.set_data.conImage; Fensaro backs it up beside the company database).

CREATE TABLE [dbo].[zamayem] (
    [IdKarbar] int NULL DEFAULT ((0)),
    [salmali] int NULL,
    [code_s] int NULL,
    [code_a] char(10) NULL,
    [code_sh] char(10) NULL,
    [code_b] char(10) NULL,
    [code_da] char(10) NULL,
    [code_dy] nvarchar(50) NULL,
    [name] nvarchar(200) NULL,
    [name_file] nvarchar(200) NULL,
    [id] int NULL,
    [format] char(10) NULL,
    [size] int NULL,
    [noe] smallint NULL DEFAULT ((0)),
    [DateSabt] nvarchar(10) NULL,
    [IdKarbarDel] int NULL DEFAULT ((0)),
    [dateDel] nvarchar(10) NULL,
    [Del] int NULL DEFAULT ((0))
)
GO

