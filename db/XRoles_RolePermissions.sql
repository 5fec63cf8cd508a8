CREATE TABLE [dbo].[XRoles_RolePermissions](
	[CompanyId] [int] NULL,
	[RoleId] [int] NULL,
	[RolePermissionId] [int] NULL,
	[RoleName] [nvarchar](50) NULL,
	[PermissionName] [nvarchar](100) NULL,
	[IsOn] [bit] NULL,
	[CreateUser] [nvarchar](50) NULL,
	[CreateDate] [datetime] NULL,
	[ModifyUser] [nvarchar](50) NULL,
	[ModifyDate] [datetime] NULL
) ON [PRIMARY]
GO
