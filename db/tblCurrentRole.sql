CREATE TABLE [dbo].[tblCurrentRole](
	[RoleId] [int] NULL,
	[LoginType] [nvarchar](50) NULL,
	[StudentId] [nvarchar](50) NULL,
	[CompanyId] [int] NULL,
	[CreateUser] [nvarchar](50) NULL,
	[CreateDate] [datetime] NULL
) ON [PRIMARY]
GO
