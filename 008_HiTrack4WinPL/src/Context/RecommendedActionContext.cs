/*
 * Holds an id, a name and a DataSet of templates for one recommended action. The constructors set
 * only the id and name, so Templates stays null until assigned, and it is stored and returned by
 * reference.
 */
using System;
using System.Data;

namespace HiTrack_4_Win_PL.Context
{
	/// <summary>
	/// Summary description for RecommendedAction.
	/// </summary>
	public class RecommendedActionContext
	{

		#region Members
		private System.Guid m_gidId;
		private string m_strName;
		private DataSet m_dsTemplates;
		#endregion

		#region Ctor,  Init
		internal RecommendedActionContext()
		{
		}

		internal RecommendedActionContext(System.Guid id, string name)
		{
			m_gidId = id;
			m_strName = name;
		}
		#endregion

		#region Properties
		public DataSet Templates
		{
			get {return m_dsTemplates;}
			set {m_dsTemplates = value;}
		}

		public System.Guid Id
		{
			get {return m_gidId;}
			set {m_gidId = value;}
		}

		public string Name
		{
			get {return m_strName;}
			set {m_strName = value;}
		}
		#endregion		
	}
}
