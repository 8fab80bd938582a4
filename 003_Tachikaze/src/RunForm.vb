Imports System
Imports System.Windows.Forms
Imports System.Data.SqlTypes
Imports System.Drawing.Drawing2D
Imports System.DirectoryServices
Imports System.DirectoryServices.ActiveDirectory
Imports System.ServiceProcess

Partial Public Class RunForm
    Inherits System.Windows.Forms.Form

End Class
