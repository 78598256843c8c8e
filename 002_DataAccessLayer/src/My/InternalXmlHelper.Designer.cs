#pragma warning disable 1591

namespace DataAccessLayer.My
{
    using global::System;
    using global::System.ComponentModel;
    using global::System.Diagnostics;

    /// <summary>This class is used by medata stored in the My namespace and should not be referenced from your code.</summary>
    [EditorBrowsable(EditorBrowsableState.Never)]
    [DebuggerNonUserCode]
    sealed partial class InternalXmlHelper
    {
        [EditorBrowsable(EditorBrowsableState.Never)]
        private InternalXmlHelper()
        {
        }

        public static string get_Value(System.Collections.Generic.IEnumerable<global::System.Xml.Linq.XElement> source)
        {
            foreach (global::System.Xml.Linq.XElement item in source)
            {
                return item.Value;
            }

            return null;
        }

        public static void set_Value(System.Collections.Generic.IEnumerable<global::System.Xml.Linq.XElement> source, string value)

        {
            foreach (global::System.Xml.Linq.XElement item in source)
            {
                item.Value = value;
                break;
            }
        }

        public static string get_AttributeValue(System.Collections.Generic.IEnumerable<global::System.Xml.Linq.XElement> source, global::System.Xml.Linq.XName name)
        {
            foreach (global::System.Xml.Linq.XElement item in source)
            {
                return (string)item.Attribute(name);
            }

            return null;
        }

        public static void set_AttributeValue(System.Collections.Generic.IEnumerable<global::System.Xml.Linq.XElement> source, global::System.Xml.Linq.XName name, string value)

        {
            foreach (global::System.Xml.Linq.XElement item in source)
            {
                item.SetAttributeValue(name, value);
                break;
            }
        }

        public static string get_AttributeValue(global::System.Xml.Linq.XElement source, global::System.Xml.Linq.XName name)
        {
            return (string)source.Attribute(name);
        }

        public static void set_AttributeValue(global::System.Xml.Linq.XElement source, global::System.Xml.Linq.XName name, string value)
        {
            source.SetAttributeValue(name, value);
        }

        [EditorBrowsable(EditorBrowsableState.Never)]
        public static global::System.Xml.Linq.XAttribute CreateAttribute(global::System.Xml.Linq.XName name, object value)
        {
            if (value == null)
                return null;

            return new global::System.Xml.Linq.XAttribute(name, value);
        }

        [EditorBrowsable(EditorBrowsableState.Never)]
        public static global::System.Xml.Linq.XAttribute CreateNamespaceAttribute(global::System.Xml.Linq.XName name, global::System.Xml.Linq.XNamespace ns)
        {
            var att = new global::System.Xml.Linq.XAttribute(name, ns.NamespaceName);
            att.AddAnnotation(ns); // keep original namespace 

            return att;
        }

        [EditorBrowsable(EditorBrowsableState.Never)]
        public static object RemoveNamespaceAttributes(string[] inScopePrefixes, global::System.Xml.Linq.XNamespace[] inScopeNs, System.Collections.Generic.List<global::System.Xml.Linq.XAttribute> attributes, object obj)
        {
            if (obj != null)
            {
                var xElement = obj as global::System.Xml.Linq.XElement;
                if (xElement != null)
                    return RemoveNamespaceAttributes(inScopePrefixes, inScopeNs, attributes, xElement);

                var xEnumerableElement = obj as System.Collections.IEnumerable;
                if (xEnumerableElement != null)
                    return RemoveNamespaceAttributes(inScopePrefixes, inScopeNs, attributes, xEnumerableElement);
            }

            return obj;
        }

        [EditorBrowsable(EditorBrowsableState.Never)]
        [System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Reliability", "CA2000:DisposeObjectsBeforeLosingScope")]
        public static global::System.Xml.Linq.XElement RemoveNamespaceAttributes(string[] inScopePrefixes, global::System.Xml.Linq.XNamespace[] inScopeNs, System.Collections.Generic.List<global::System.Xml.Linq.XAttribute> attributes, global::System.Xml.Linq.XElement e)
        {

            if (e != null)
            {

                global::System.Xml.Linq.XAttribute attribute = e.FirstAttribute;
                while (attribute != null)
                {
                    global::System.Xml.Linq.XAttribute next = attribute.NextAttribute; // Store as we will delete attribute if namespace is in-scope
                    if (attribute.IsNamespaceDeclaration)
                    {
                        global::System.Xml.Linq.XNamespace ns = attribute.Annotation<global::System.Xml.Linq.XNamespace>();
                        string localName = attribute.Name.LocalName;
                        if (ns != null)
                        {
                            // Remove duplicate declarations of Namespaces that are in-scope
                            if (inScopePrefixes != null && inScopeNs != null)
                            {
                                for (int i = 0; i < inScopePrefixes.Length; i++)
                                {
                                    // Match prefix
                                    string prefix = inScopePrefixes[i];
                                    global::System.Xml.Linq.XNamespace inScopeNamespace = inScopeNs[i];
                                    if (localName.Equals(prefix))
                                    {
                                        // Match Namespace
                                        if (ns == inScopeNamespace)
                                            attribute.Remove(); // Prefix and Namespace match that of parent so remove
                                        // Either way - we're done
                                        attribute = null;
                                        break;
                                    }
                                }
                            }

                            if (attribute is not null && attributes is not null)
                            {
                                // Remove duplicate Namespace Declarations that are already added for ancestors
                                for (int i = 0; i < attributes.Count; i++)
                                {
                                    // Match prefix
                                    var nsDecl = attributes[i];
                                    string prefix = nsDecl.Name.LocalName;
                                    global::System.Xml.Linq.XNamespace declaredNamespace = nsDecl.Annotation<global::System.Xml.Linq.XNamespace>();
                                    if (declaredNamespace is not null)
                                    {
                                        if (localName.Equals(prefix))
                                        {
                                            // Match Namespace
                                            if (ns == declaredNamespace)
                                                attribute.Remove(); // Prefix and Namespace match already added
                                                                    // Either way - we're done
                                            attribute = null;
                                            break;
                                        }
                                    }
                                }
                            }
                            if (attribute is not null)
                            {
                                attribute.Remove();
                                attributes.Add(attribute);
                            }
                        }
                    }
                    attribute = next;
                }


            }

            return e;
        }

        [EditorBrowsable(EditorBrowsableState.Never)]
        [DebuggerNonUserCode]
        private sealed class RemoveNamespaceAttributesClosure
        {
            private readonly string[] m_inScopePrefixes;
            private readonly global::System.Xml.Linq.XNamespace[] m_inScopeNs;
            private readonly System.Collections.Generic.List<global::System.Xml.Linq.XAttribute> m_attributes;

            [EditorBrowsable(EditorBrowsableState.Never)]
            internal RemoveNamespaceAttributesClosure(string[] inScopePrefixes, global::System.Xml.Linq.XNamespace[] inScopeNs, System.Collections.Generic.List<global::System.Xml.Linq.XAttribute> attributes)
            {
                m_inScopePrefixes = inScopePrefixes;
                m_inScopeNs = inScopeNs;
                m_attributes = attributes;
            }

            [EditorBrowsable(EditorBrowsableState.Never)]
            internal global::System.Xml.Linq.XElement ProcessXElement(global::System.Xml.Linq.XElement elem)
            {
                return InternalXmlHelper.RemoveNamespaceAttributes(m_inScopePrefixes, m_inScopeNs, m_attributes, elem);
            }

            [EditorBrowsable(EditorBrowsableState.Never)]
            internal object ProcessObject(object obj)
            {
                var elem = obj as global::System.Xml.Linq.XElement;
                if (elem != null)
                    return InternalXmlHelper.RemoveNamespaceAttributes(m_inScopePrefixes, m_inScopeNs, m_attributes, elem);

                return obj;
            }
        }
    }
}


#pragma warning restore 1591
