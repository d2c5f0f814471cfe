Option Strict Off
Option Explicit On 
Imports Microsoft.VisualBasic
Imports System
Imports System.Data.OleDb
Imports Microsoft.WindowsCE.Forms
Partial Public Class Momentary
    Inherits System.Windows.Forms.Form
End Class
