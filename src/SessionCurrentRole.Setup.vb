Imports Microsoft.VisualBasic
Imports System.Data.SqlClient
Imports System.Web

Partial Public Class SessionCurrentRole

    'view_fis_setup_roles_user_access_rights 

#Region "Properties Setup Communication"
    Public Shared Property RoleSetupCommunication() As Boolean
        Get
            If HttpContext.Current.Session(_RoleSetupCommunication) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session(_RoleSetupCommunication)
            End If
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleSetupCommunication) = value
        End Set
    End Property
#End Region

#Region "Properties Setup Certificates"
    Public Shared Property RoleSetupCertificates() As Boolean
        Get
            If HttpContext.Current.Session(_RoleSetupCertificates) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session(_RoleSetupCertificates)
            End If
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleSetupCertificates) = value
        End Set
    End Property
#End Region

#Region "Properties Setup Roles"
    Public Shared Property RoleSetupRoles() As Boolean
        Get
            If HttpContext.Current.Session(_RoleSetupRoles) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session(_RoleSetupRoles)
            End If
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleSetupRoles) = value
        End Set
    End Property
#End Region

#Region "Properties Setup Themes"
    Public Shared Property RoleSetupThemes() As Boolean
        Get
            If HttpContext.Current.Session(_RoleSetupThemes) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session(_RoleSetupThemes)
            End If
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleSetupThemes) = value
        End Set
    End Property
#End Region

#Region "Properties Setup FTO"
    Public Shared Property RoleSetupFTO() As Boolean
        Get
            If HttpContext.Current.Session(_RoleSetupFTO) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session(_RoleSetupFTO)
            End If
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleSetupFTO) = value
        End Set
    End Property
#End Region

#Region "Properties Setup Student Experience"
    Public Shared Property RoleSetupStudentExperience() As Boolean
        Get
            If HttpContext.Current.Session(_RoleSetupStudentExperience) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session(_RoleSetupStudentExperience)
            End If
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleSetupStudentExperience) = value
        End Set
    End Property
#End Region

#Region "Properties Setup Organization"
    Public Shared Property RoleSetupOrganization() As Boolean
        Get
            If HttpContext.Current.Session(_RoleSetupOrganization) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session(_RoleSetupOrganization)
            End If
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleSetupOrganization) = value
        End Set
    End Property
#End Region

#Region "Properties Setup Providers"
    Public Shared Property RoleSetupProviders() As Boolean
        Get
            If HttpContext.Current.Session(_RoleSetupProviders) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session(_RoleSetupProviders)
            End If
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleSetupProviders) = value
        End Set
    End Property
#End Region

#Region "Properties Setup Logistics"
    Public Shared Property RoleSetupLogistics() As Boolean
        Get
            If HttpContext.Current.Session(_RoleSetupLogistics) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session(_RoleSetupLogistics)
            End If
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleSetupLogistics) = value
        End Set
    End Property
#End Region

#Region "Properties Setup Courses"
    Public Shared Property RoleSetupCourses() As Boolean
        Get
            If HttpContext.Current.Session(_RoleSetupCourses) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session(_RoleSetupCourses)
            End If
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleSetupCourses) = value
        End Set
    End Property
#End Region

#Region "Properties Setup Extended Fields"
    Public Shared Property RoleSetupStudentFields() As Boolean
        Get
            If HttpContext.Current.Session(_RoleSetupStudentFields) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session(_RoleSetupStudentFields)
            End If
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleSetupStudentFields) = value
        End Set
    End Property
#End Region

#Region "Properties Setup Housekeeping"
    Public Shared Property RoleSetupHousekeeping() As Boolean
        Get
            If HttpContext.Current.Session(_RoleSetupHousekeeping) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session(_RoleSetupHousekeeping)
            End If
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleSetupHousekeeping) = value
        End Set
    End Property
#End Region

#Region "Properties Setup Miscellaneous"
    Public Shared Property RoleSetupMisc() As Boolean
        Get
            If HttpContext.Current.Session(_RoleSetupMisc) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session(_RoleSetupMisc)
            End If
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleSetupMisc) = value
        End Set
    End Property
#End Region

#Region "Properties Setup Tuition"
    Public Shared Property RoleSetupTuition() As Boolean
        Get
            If HttpContext.Current.Session(_RoleSetupTuition) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session(_RoleSetupTuition)
            End If
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleSetupTuition) = value
        End Set
    End Property
#End Region

#Region "Properties Setup SCORM"
    Public Shared Property RoleSetupScorm() As Boolean
        Get
            If HttpContext.Current.Session(_RoleSetupScorm) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session(_RoleSetupScorm)
            End If
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleSetupScorm) = value
        End Set
    End Property
#End Region

#Region "Properties Setup Archive"
    Public Shared Property RoleSetupArchive() As Boolean
        Get
            If HttpContext.Current.Session(_RoleSetupArchive) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session(_RoleSetupArchive)
            End If
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleSetupArchive) = value
        End Set
    End Property
#End Region

#Region "Properties Setup Lodging"
    Public Shared Property RoleSetupLodging() As Boolean
        Get
            If HttpContext.Current.Session(_RoleSetupLodging) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session(_RoleSetupLodging)
            End If
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleSetupLodging) = value
        End Set
    End Property
#End Region

    'view_fis_costs_and_invoicing_view
#Region "Properties Costs"
    Public Shared Property RoleCosts() As Boolean
        Get
            If HttpContext.Current.Session(_RoleCosts) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session(_RoleCosts)
            End If
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleCosts) = value
        End Set
    End Property
#End Region


    'view_fis_setup_roles_import_export_access_rights
#Region "Properties Imports and Exports"
    Public Shared Property RoleImportExport() As Boolean
        Get
            If HttpContext.Current.Session(_RoleImportExport) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session(_RoleImportExport)
            End If
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleImportExport) = value
        End Set
    End Property
#End Region

#Region "Properties Supervisor"
    Public Shared Property RoleSupervisor() As Boolean
        Get
            If HttpContext.Current.Session(_RoleSupervisor) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session(_RoleSupervisor)
            End If
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleSupervisor) = value
        End Set
    End Property
#End Region

#Region "Properties Instructor"
    Public Shared Property RoleInstructor() As Boolean
        Get
            If HttpContext.Current.Session(_RoleInstructor) Is Nothing Then
                Return False
            Else
                Return HttpContext.Current.Session(_RoleInstructor)
            End If
        End Get
        Set(ByVal value As Boolean)
            HttpContext.Current.Session(_RoleInstructor) = value
        End Set
    End Property
#End Region

End Class
