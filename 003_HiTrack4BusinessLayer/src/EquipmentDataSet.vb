' Wraps the equipment typed dataset around a data-access object that loads and saves its tables.
' After each load it builds a display name for every equipment row from the row's own name and its
' parent type row. It can also fetch a new Guid from the database. The data-access object is
' created in the constructor, which is the only place it is set.
Option Explicit On
Imports HiTrack_4.BusinessLayer.DataAccess
Public Class EquipmentDataSet
Inherits DataAccess.dsEquipment
Private m_DacE As DacEquipment

Public Sub Fill(ByVal Params As Hashtable, ByVal ParamArray TableNames() As String)
m_DacE.Fill(Me, Params, TableNames)
' Runs after every fill. An equipment row with no parent type row in the dataset keeps just its
' own name.
GenerateNiceEquipmentTypeNames()
End Sub

Public Sub Update(ByVal ParamArray TableNames() As String)
        m_DacE.Update(Me, TableNames)
    End Sub

    Public Sub New(ByVal ConnectionString As String)
        m_DacE = New DacEquipment(ConnectionString)
    End Sub
    Public Function GetNewID() As Guid
        Dim cmd As SqlClient.SqlCommand = m_DacE.ExecuteNonQuery("cmdGetNextGuid", Nothing)
        ' Reads the @NextID output left by cmdGetNextGuid. A null value yields Guid.Empty.
        If Not cmd.Parameters("@NextID").Value.Equals(DBNull.Value) Then
            Return CType(cmd.Parameters("@NextID").Value, Global.System.Guid)
        Else
            Return Guid.Empty
        End If
    End Function

Public Sub GenerateNiceEquipmentTypeNames()

Dim drE As Data.DataRow, drETy As Data.DataRow

For Each drE In Tables("Equipment").Rows
drETy = drE.GetParentRow("Equipment_TypeEquipment")

If Not (drETy Is Nothing) Then
	' Example: name Pump with type Audio gives Pump - (Audio).
	drE("NiceEquipName") = drE("EquipmentName") & " - (" & drETy("Equip_Type_Name") & ")"
Else
	drE("NiceEquipName") = drE("EquipmentName")
End If
Next

End Sub

Public Sub SetSessionVariables(ByVal current_user_name As String, ByVal database_timeout As Short)
m_DacE.SetSessionVariables(current_user_name, database_timeout)
End Sub

End Class
