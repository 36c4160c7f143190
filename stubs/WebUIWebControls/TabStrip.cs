// A stand-in for the Internet Explorer WebControls' TabStrip: a plain server control that renders its
// tabs as a row of links; clicking one posts back, selects it and shows the same page of the MultiPage
// named by TargetID.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace Microsoft.Web.UI.WebControls
{
    /// <summary>An entry of a TabStrip: a Tab or a TabSeparator.</summary>
    public abstract class TabItem
    {
        public string ID { get; set; }
    }

    public class Tab : TabItem
    {
        public string Text { get; set; }
        public string ToolTip { get; set; }
    }

    /// <summary>A gap between tabs; it takes no index.</summary>
    public class TabSeparator : TabItem
    {
    }

    [ParseChildren(true, "Items")]
    [PersistChildren(false)]
    public class TabStrip : WebControl, IPostBackEventHandler
    {
        private readonly List<TabItem> items = new List<TabItem>();

        public event EventHandler SelectedIndexChange;

        [PersistenceMode(PersistenceMode.InnerDefaultProperty)]
        public List<TabItem> Items
        {
            get { return items; }
        }

        /// <summary>The Tab entries, in order; SelectedIndex counts these only.</summary>
        public List<Tab> Tabs
        {
            get
            {
                List<Tab> tabs = new List<Tab>();
                foreach (TabItem item in items)
                    if (item is Tab) tabs.Add((Tab)item);
                return tabs;
            }
        }

        /// <summary>ID of the MultiPage whose page follows the selected tab.</summary>
        public string TargetID
        {
            get { return (string)ViewState["TargetID"] ?? ""; }
            set { ViewState["TargetID"] = value; }
        }

        /// <summary>
        /// AutoPostBack is kept in view state but never read: every tab except the selected one
        /// renders as a postback link whatever its value, while the Internet Explorer TabStrip with
        /// AutoPostBack false switches tabs in the browser.
        /// </summary>
        public bool AutoPostBack
        {
            get { object o = ViewState["AutoPostBack"]; return o == null || (bool)o; }
            set { ViewState["AutoPostBack"] = value; }
        }

        public int SelectedIndex
        {
            get { object o = ViewState["SelectedIndex"]; return o == null ? 0 : (int)o; }
            set
            {
                ViewState["SelectedIndex"] = value;
                MultiPage target = Target();
                if (target != null) target.SelectedIndex = value;
            }
        }

        private MultiPage Target()
        {
            if (TargetID == "" || NamingContainer == null) return null;
            return NamingContainer.FindControl(TargetID) as MultiPage;
        }

        protected override HtmlTextWriterTag TagKey
        {
            get { return HtmlTextWriterTag.Div; }
        }

        protected override void OnPreRender(EventArgs e)
        {
            base.OnPreRender(e);
            MultiPage target = Target();
            if (target != null) target.SelectedIndex = SelectedIndex;
        }

        protected override void RenderContents(HtmlTextWriter writer)
        {
            int index = 0;
            foreach (TabItem item in items)
            {
                Tab tab = item as Tab;
                if (tab == null)
                {
                    writer.Write("<span class=\"TabSeparator\">&nbsp;</span>");
                    continue;
                }
                bool selected = index == SelectedIndex;
                writer.AddAttribute(HtmlTextWriterAttribute.Class, selected ? "TabSelected" : "Tab");
                writer.AddStyleAttribute("padding", "2px 8px");
                writer.AddStyleAttribute("border", "1px solid #888");
                writer.AddStyleAttribute("font-weight", selected ? "bold" : "normal");
                if (!string.IsNullOrEmpty(tab.ToolTip)) writer.AddAttribute(HtmlTextWriterAttribute.Title, tab.ToolTip);
                if (!selected && Page != null)
                    writer.AddAttribute(HtmlTextWriterAttribute.Href,
                        "javascript:" + Page.ClientScript.GetPostBackEventReference(this, index.ToString()));
                writer.RenderBeginTag(selected ? HtmlTextWriterTag.Span : HtmlTextWriterTag.A);
                writer.Write(HttpUtility.HtmlEncode(tab.Text ?? ""));
                writer.RenderEndTag();
                index++;
            }
        }

        public void RaisePostBackEvent(string eventArgument)
        {
            int index;
            if (!int.TryParse(eventArgument, out index) || index < 0 || index >= Tabs.Count) return;
            if (index == SelectedIndex) return;
            SelectedIndex = index;
            OnSelectedIndexChange(EventArgs.Empty);
        }

        protected virtual void OnSelectedIndexChange(EventArgs e)
        {
            if (SelectedIndexChange != null) SelectedIndexChange(this, e);
        }
    }
}
