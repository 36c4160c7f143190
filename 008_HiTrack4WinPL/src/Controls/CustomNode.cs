using System.Windows.Forms;

namespace HiTrack_4_Win_PL.Controls
{
    /// <summary>
    /// Serves as a placeholder to provide the container
    /// with all the information it will need to draw
    /// the post text next to the node.
    /// </summary>
    public class CustomNode : TreeNode
    {
        /// <summary>
        /// Nodes built by the serialization constructor keep the C# defaults of null text and
        /// PostTextShow false, unlike nodes built by the public constructor.
        /// </summary>
        private string _postText;
        private System.Drawing.Color _postTextColor;
        private bool _postTextShow;

        // standard constructors for serializatoin
        protected CustomNode(System.Runtime.Serialization.SerializationInfo info, System.Runtime.Serialization.StreamingContext context)
            : base(info, context)
        {
        }

        // constructor to get new objects
        public CustomNode()
        {
            // Color.Empty means no post text colour has been chosen.
            _postTextColor = System.Drawing.Color.Empty;
            _postTextShow = true;
            _postText = string.Empty;
        }

        public string PostText
        {
            get { return _postText; }
            set
            {
                _postText = value;
                // inform base of change
                ForceUpdate();
            }
        }

        public System.Drawing.Color PostTextColor
        {
            get { return _postTextColor; }
            set
            {

                _postTextColor = value;
                // inform base of change
                ForceUpdate();
            }
        }

        public bool PostTextShow
        {
            get { return _postTextShow; }
            set
            {
                _postTextShow = value;
                // inform base of change
                ForceUpdate();
            }
        }

        /// <summary>
        /// Every setter calls this, even when the new value equals the old one.
        /// </summary>
        private void ForceUpdate()
        {
            // reassign the text so the node is redrawn
            Text = Text;
        }
    }
}
