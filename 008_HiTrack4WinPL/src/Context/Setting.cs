/*
 * Holds one parameter setting: a code, a name, a task and a value. The value is kept as a string,
 * so callers convert it themselves, and the internal constructors keep creation inside this
 * assembly.
 */
using System;

namespace HiTrack_4_Win_PL.Context
{
  /// <summary>
  /// Summary description for Setting.
  /// </summary>
  public class Setting
	{
		#region Members
		private System.Guid m_gidParamCode;
		private string m_strParamName;
		private string m_strParamTask;
		private string m_strValue;
		#endregion

		#region Ctor,  Init
		internal Setting ()
		{
		}

		internal Setting(System.Guid code, string name, string task, string MyValue)
		{
			m_gidParamCode = code;
			m_strParamName = name;
			m_strParamTask = task;
			m_strValue = MyValue;
		}
		#endregion

		#region Properties
		public System.Guid ParameterCode
		{
			get {return m_gidParamCode;}
			set {m_gidParamCode = value;}
		}

		public string Name
		{
			get {return m_strParamName;}
			set {m_strParamName = value;}
		}

		public string ParameterTask
		{
			get {return m_strParamTask;}
			set {m_strParamTask = value;}
		}

		public string Value
		{
			get {return m_strValue;}
			set {m_strValue = value;}
		}
		#endregion
	}
}
