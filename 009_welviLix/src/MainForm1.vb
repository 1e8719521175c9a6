' Declares the main Telerik form's shared state: option sets, the current branch, a connection
' flag and two cached lists.
Imports System.ComponentModel
Imports welviLix.WF
Imports welteTix
Imports dalreZa

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainForm1
    Inherits Telerik.WinControls.UI.RadForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public companyOptions As CompanyOptions
    Public personalOptions As dalreZa.TelteNex
    Public branchCurrent As Branches.Branch
    Public viewerOptions As ViewerOptions
    Private _dashboardOptions As DashboardOptions
    Private _foreColor As Color
    ''' <summary>
    ''' Starts as False, the Boolean default, until assigned.
    ''' </summary>
    Private signalrConnected As Boolean
    ''' <summary>
    ''' Typed as Object, so calls on it bind late and are only checked at run time.
    ''' </summary>
    Public ccNet As Object  ' an IxmeFen.StartProgram, made with CreateObject (009 does not reference 013)
    Private bringDowns As List(Of BringDown)
    Private userstoArea As UsersByAreaResponse
End Class
