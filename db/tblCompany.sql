CREATE TABLE [dbo].[tblCompany](
	[CompanyId] [int] NOT NULL,
	[CompanyName] [nvarchar](100) NULL,
	[MasterLoginName] [nvarchar](50) NULL,
	[MasterLoginPassword] [nvarchar](50) NULL,
	[FolderName] [nvarchar](100) NULL,
	[HostingType] [nvarchar](50) NULL,
	[SMTPLocation] [nvarchar](100) NULL,
	[DefaultSendingAddress] [nvarchar](100) NULL,
 CONSTRAINT [PK_tblCompany] PRIMARY KEY CLUSTERED 
(
	[CompanyId] ASC
)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]
) ON [PRIMARY]
GO
