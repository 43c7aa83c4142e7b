Imports System.Drawing.Text
Imports System.Drawing.Drawing2D


Partial Public Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
#End Region


End Class
