CREATE TABLE [dbo].[tblStudentViewConfigure](
	[CompanyId] [int] NULL,
	[HomeTitle] [nvarchar](50) NULL,
	[MyCoursesTitle] [nvarchar](50) NULL,
	[AllCoursesTitle] [nvarchar](50) NULL,
	[ViewScheduleTitle] [nvarchar](50) NULL,
	[MyTranscriptsTitle] [nvarchar](50) NULL,
	[MyProfileTitle] [nvarchar](50) NULL,
	[DiscussTitle] [nvarchar](50) NULL,
	[EvaluateTitle] [nvarchar](50) NULL,
	[FTOTitle] [nvarchar](50) NULL,
	[LogOutTitle] [nvarchar](50) NULL
) ON [PRIMARY]
GO
