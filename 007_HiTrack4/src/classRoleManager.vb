' Declares a public class with no members, so instances carry no state.
Imports Microsoft.VisualBasic
Imports System.Web.HttpContext
Imports System.Web

Public Class classRoleManager


End Class
