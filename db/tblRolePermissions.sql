CREATE TABLE [dbo].[tblRolePermissions](
	[RolePermissionId] [int] IDENTITY(1,1) NOT NULL,
	[PermissionName] [nvarchar](100) NULL,
	[PermissionDescription] [nvarchar](255) NULL,
	[AppliesToWhatCode] [nvarchar](50) NULL,
	[Section] [nvarchar](50) NULL,
	[Admin] [bit] NULL,
	[Supervisor] [bit] NULL,
	[Instructor] [bit] NULL,
	[FTO] [bit] NULL,
	[Student] [bit] NULL,
	[CompanyId] [int] NULL,
	[CreateUser] [nvarchar](50) NULL,
	[CreateDate] [datetime] NULL,
	[ModifyUser] [nvarchar](50) NULL,
	[ModifyDate] [datetime] NULL,
 CONSTRAINT [PK_tblRolePermissions] PRIMARY KEY CLUSTERED 
(
	[RolePermissionId] ASC
)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]
) ON [PRIMARY]
GO
