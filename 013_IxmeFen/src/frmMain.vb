' Defines the main form, whose Load event handler runs no code when the form loads.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports CALMENO.BLL
Imports CALMENO.DAL
Imports CALMENO.COM
Public Class frmMain
    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
