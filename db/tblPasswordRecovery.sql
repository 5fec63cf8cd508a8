CREATE TABLE [dbo].[tblPasswordRecovery](
	[CompanyId] [int] NULL,
	[eMailAddress] [nvarchar](100) NULL,
	[RecoverySubject] [nvarchar](255) NULL,
	[RecoveryBody] [nvarchar](max) NULL
) ON [PRIMARY]
GO
