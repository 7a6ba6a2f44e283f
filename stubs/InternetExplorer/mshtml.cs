// Stand-in for the mshtml COM interop (the HTML document of Internet Explorer). A document is a plain
// list of elements: it starts empty (only <body>) and holds what the code adds, since no page is
// loaded here. Scripts run by execScript are recorded, not run.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Linq;

namespace mshtml
{
    public interface IHTMLElement
    {
        string tagName { get; }
        string id { get; set; }
        string innerText { get; set; }
        void click();
        object getAttribute(string strAttributeName, int lFlags = 0);
        void setAttribute(string strAttributeName, object AttributeValue, int lFlags = 0);
    }

    public interface IHTMLElementCollection : IEnumerable
    {
        int length { get; }
        object item(object name = null, object index = null);
    }

    public interface DispHTMLDocument
    {
        IHTMLElement body { get; }
        IHTMLElementCollection all { get; }
        window parentWindow { get; }
        IHTMLElement getElementById(string v);
        IHTMLElementCollection getElementsByTagName(string v);
    }

    public class HTMLElement : IHTMLElement
    {
        readonly Dictionary<string, object> attributes = new Dictionary<string, object>(StringComparer.OrdinalIgnoreCase);

        public HTMLElement(string tagName) { this.tagName = tagName.ToUpperInvariant(); }

        public string tagName { get; private set; }
        public string id { get { return (string)getAttribute("id"); } set { setAttribute("id", value); } }
        public string innerText { get; set; } = "";
        /// <summary>No page script or link to follow here.</summary>
        public void click() { }

        public object getAttribute(string strAttributeName, int lFlags = 0)
        {
            object v;
            return attributes.TryGetValue(strAttributeName, out v) ? v : null;
        }

        public void setAttribute(string strAttributeName, object AttributeValue, int lFlags = 0)
        {
            attributes[strAttributeName] = AttributeValue;
        }
    }

    public class HTMLElementCollection : IHTMLElementCollection
    {
        readonly List<IHTMLElement> elements;

        public HTMLElementCollection(IEnumerable<IHTMLElement> elements) { this.elements = elements.ToList(); }

        public int length { get { return elements.Count; } }

        /// <summary>By position, or by id or name (Nothing when none fits).</summary>
        public object item(object name = null, object index = null)
        {
            // The index argument is ignored and only the first element whose id or name fits is
            // returned, unlike Internet Explorer, which gives a collection when several elements
            // share that name.
            if (name is int) return (int)name < elements.Count ? elements[(int)name] : null;
            string key = Convert.ToString(name);
            return elements.FirstOrDefault(e => string.Equals(e.id, key, StringComparison.OrdinalIgnoreCase)
                || string.Equals(Convert.ToString(e.getAttribute("name")), key, StringComparison.OrdinalIgnoreCase));
        }

        public IEnumerator GetEnumerator() { return elements.GetEnumerator(); }
    }

    public class window
    {
        public readonly List<string> scripts = new List<string>();

        public object execScript(string code, string language = "JScript")
        {
            scripts.Add(code);
            return null;
        }
    }

    public class HTMLDocument : DispHTMLDocument
    {
        readonly List<IHTMLElement> elements = new List<IHTMLElement>();

        public HTMLDocument()
        {
            body = new HTMLElement("body");
            elements.Add(body);
        }

        public IHTMLElement body { get; private set; }
        public window parentWindow { get; } = new window();
        public IHTMLElementCollection all { get { return new HTMLElementCollection(elements); } }

        public IHTMLElement getElementById(string v)
        {
            return elements.FirstOrDefault(e => string.Equals(e.id, v, StringComparison.OrdinalIgnoreCase));
        }

        public IHTMLElementCollection getElementsByTagName(string v)
        {
            // A tag name of "*" matches no element in this stub, unlike Internet Explorer, where
            // it gives every element of the document.
            return new HTMLElementCollection(elements.Where(e => string.Equals(e.tagName, v, StringComparison.OrdinalIgnoreCase)));
        }

        /// <summary>The form of that name (Nothing when the document has none).</summary>
        public object forms(object name)
        {
            return new HTMLElementCollection(elements.Where(e => e.tagName == "FORM")).item(name);
        }
    }
}
