/*
 * Holds the id of one test. Unlike the other context classes here, its constructors are public, so
 * code outside this assembly can create it.
 */
using System;

namespace HiTrack_4_Win_PL.Context
{
    /// <summary>
    /// Summary description for Test.
    /// </summary>
    public class TestContext
    {
        #region Members
        private System.Guid m_gidTestId;
        #endregion

        #region Ctor,  Init
        public TestContext()
        {
        }

        public TestContext(System.Guid id)
        {
            m_gidTestId = id;
        }
        #endregion

        #region Properties
        public System.Guid Id
        {
            get { return m_gidTestId; }
            set { m_gidTestId = value; }
        }
        #endregion
    }
}
