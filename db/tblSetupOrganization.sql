CREATE TABLE [dbo].[tblSetupOrganization](
	[NumberOflevels] [smallint] NULL,
	[DepartmentLabel] [nvarchar](50) NULL,
	[SectionLabel] [nvarchar](50) NULL,
	[GroupLabel] [nvarchar](50) NULL,
	[LocationLabel] [nvarchar](50) NULL,
	[UnitLabel] [nvarchar](50) NULL,
	[TeamLabel] [nvarchar](50) NULL,
	[UseOrganizationHierarchy] [bit] NULL,
	[UseParentChild] [bit] NULL
) ON [PRIMARY]
GO
