using System;
using System.Drawing;
using System.Windows.Forms;

namespace HiTrack_4_Win_PL.Controls
{
	/// <summary>
	/// The settings tree: a TreeView whose top-level (parent) nodes can be kept from collapsing
	/// (CollapsibleParent), from being selected (SelectableParent: the click goes to the first
	/// child instead), and drawn shaded (ShadedParentStyle). ExpanderStyle shows or hides the
	/// plus/minus signs.
	/// </summary>
	public class TreeViewWithPaint : TreeView
	{
		public enum TreeExpanderStyle { None, PlusMinus }

		private bool collapsibleParent = true;
		private bool selectableParent = true;
		private bool shadedParentStyle;
		private TreeExpanderStyle expanderStyle = TreeExpanderStyle.PlusMinus;

		public bool CollapsibleParent
		{
			get { return collapsibleParent; }
			set { collapsibleParent = value; }
		}

		public bool SelectableParent
		{
			get { return selectableParent; }
			set { selectableParent = value; }
		}

		public bool ShadedParentStyle
		{
			get { return shadedParentStyle; }
			set { shadedParentStyle = value; ShadeParents(); }
		}

		public TreeExpanderStyle ExpanderStyle
		{
			get { return expanderStyle; }
			set
			{
				expanderStyle = value;
				this.ShowPlusMinus = value == TreeExpanderStyle.PlusMinus;
			}
		}

		private void ShadeParents()
		{
			foreach (TreeNode node in this.Nodes)
				node.BackColor = shadedParentStyle ? SystemColors.ControlLight : Color.Empty;
		}

		protected override void OnBeforeCollapse(TreeViewCancelEventArgs e)
		{
			if (!collapsibleParent && e.Node.Parent == null)
				e.Cancel = true;
			base.OnBeforeCollapse(e);
		}

		protected override void OnBeforeSelect(TreeViewCancelEventArgs e)
		{
			if (!selectableParent && e.Node.Parent == null)
			{
				e.Cancel = true;
				if (e.Node.Nodes.Count > 0)
					this.SelectedNode = e.Node.Nodes[0];
			}
			base.OnBeforeSelect(e);
		}

		/// <summary>
		/// Parents are expanded as they are added when they may not be collapsed.
		/// </summary>
		public new void EndUpdate()
		{
			base.EndUpdate();
			if (!collapsibleParent)
				this.ExpandAll();
			ShadeParents();
		}
	}
}
