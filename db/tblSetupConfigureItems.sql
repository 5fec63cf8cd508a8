CREATE TABLE [dbo].[tblSetupConfigureItems](
	[CompanyId] [int] NULL,
	[Name] [nvarchar](100) NULL,
	[Status] [nvarchar](50) NULL
) ON [PRIMARY]
GO
