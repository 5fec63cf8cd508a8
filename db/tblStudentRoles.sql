CREATE TABLE [dbo].[tblStudentRoles](
	[StudentIdPrimary] [int] NULL,
	[RoleId] [int] NULL
) ON [PRIMARY]
GO
