// Stand-in for the ActiveReports layout (.rpx) reader: every element with a Name and a Type attribute
// names one component of the report (sections and the controls inside them).
using System;
using System.Collections;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Xml;

namespace DataDynamics.ActiveReports
{
    internal static class RpxLayout
    {
        internal static bool IsComponent(XmlElement e)
        {
            return e.HasAttribute("Name") && e.HasAttribute("Type");
        }

        internal static ArrayList ComponentElements(XmlDocument layout)
        {
            ArrayList list = new ArrayList();
            foreach (XmlElement e in layout.DocumentElement.SelectNodes("//*[@Name]"))
                if (IsComponent(e)) list.Add(e);
            return list;
        }

        /// <summary>The nearest enclosing component element, or null for a top-level section.</summary>
        internal static XmlElement Parent(XmlElement e)
        {
            for (XmlNode n = e.ParentNode; n is XmlElement; n = n.ParentNode)
                if (IsComponent((XmlElement)n)) return (XmlElement)n;
            return null;
        }

        /// <summary>Adds the report root and one component per named element to the host.</summary>
        internal static void AddComponents(XmlDocument layout, IDesignerHost host, IList errors)
        {
            host.Container.Add(new ActiveReport(), "ActiveReport");
            foreach (XmlElement e in layout.DocumentElement.SelectNodes("//*[@Name]"))
            {
                if (!IsComponent(e))
                {
                    errors.Add(string.Format("Element {0} '{1}' has no Type.", e.Name, e.GetAttribute("Name")));
                    continue;
                }
                try { host.Container.Add(new Component(), e.GetAttribute("Name")); }
                catch (ArgumentException ex) { errors.Add(ex.Message); }
            }
        }
    }
}
