// A stand-in for the Internet Explorer WebControls' MultiPage and PageView: plain server controls;
// the MultiPage renders only the PageView at SelectedIndex.
using System;
using System.Collections.Generic;
using System.Web.UI;
using System.Web.UI.WebControls;

namespace Microsoft.Web.UI.WebControls
{
    /// <summary>One page of a MultiPage; holds any controls.</summary>
    [ParseChildren(false)]
    [PersistChildren(true)]
    public class PageView : WebControl
    {
        protected override HtmlTextWriterTag TagKey
        {
            get { return HtmlTextWriterTag.Div; }
        }
    }

    [ParseChildren(false)]
    [PersistChildren(true)]
    public class MultiPage : WebControl
    {
        public int SelectedIndex
        {
            get { object o = ViewState["SelectedIndex"]; return o == null ? 0 : (int)o; }
            set { ViewState["SelectedIndex"] = value; }
        }

        public List<PageView> PageViews
        {
            get
            {
                List<PageView> pages = new List<PageView>();
                foreach (Control c in Controls)
                    if (c is PageView) pages.Add((PageView)c);
                return pages;
            }
        }

        protected override void AddParsedSubObject(object obj)
        {
            // Only the pages count; the text between them is markup layout.
            if (obj is PageView) base.AddParsedSubObject(obj);
        }

        protected override HtmlTextWriterTag TagKey
        {
            get { return HtmlTextWriterTag.Div; }
        }

        protected override void RenderContents(HtmlTextWriter writer)
        {
            List<PageView> pages = PageViews;
            if (SelectedIndex >= 0 && SelectedIndex < pages.Count) pages[SelectedIndex].RenderControl(writer);
        }
    }
}
