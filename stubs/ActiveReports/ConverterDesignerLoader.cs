// Stand-in for the ActiveReports converter's designer loader and serialization manager: reads an old
// .rpx layout into a DesignerHost and serializes it as an InitializeComponent method and a .resx.
using System;
using System.CodeDom;
using System.Collections;
using System.ComponentModel;
using System.ComponentModel.Design.Serialization;
using System.Globalization;
using System.IO;
using System.Resources;
using System.Xml;

namespace DataDynamics.ActiveReports.Converter
{
    public class ConverterDesignerLoader : DesignerLoader
    {
        const string ScriptResource = "$this.Script";
        readonly string fileName;
        readonly ArrayList errors = new ArrayList();
        readonly DesignerSerializationManager manager = new DesignerSerializationManager();
        IDesignerLoaderHost host;
        XmlDocument layout;

        public ConverterDesignerLoader(string fileName)
        {
            this.fileName = fileName;
        }

        /// <summary>What could not be read, one message each.</summary>
        public ICollection Errors { get { return errors; } }

        public override void BeginLoad(IDesignerLoaderHost host)
        {
            this.host = host;
            manager.Begin();
            try
            {
                layout = new XmlDocument();
                layout.XmlResolver = null;
                layout.Load(fileName);
                RpxLayout.AddComponents(layout, host, errors);
            }
            catch (Exception ex)
            {
                if (!(ex is IOException || ex is XmlException || ex is UnauthorizedAccessException)) throw;
                layout = null;
                errors.Add(ex.Message);
            }
            host.EndLoad(null, errors.Count == 0, errors);
        }

        public object GetService(Type serviceType)
        {
            if (serviceType == typeof(IDesignerSerializationManager) || serviceType == typeof(DesignerSerializationManager))
                return manager;
            return host == null ? null : host.GetService(serviceType);
        }

        /// <summary>
        /// The report class: one field per component and an InitializeComponent that creates them,
        /// sets the values the layout gives, and places each control in its section. VB gets the same
        /// tree; the CodeDom generator writes the language.
        /// </summary>
        public CodeTypeDeclaration GenerateInitializeComponent(string className, bool csharp)
        {
            if (layout == null) return null;
            CodeTypeDeclaration type = new CodeTypeDeclaration(className);
            type.BaseTypes.Add("DataDynamics.ActiveReports.ActiveReport");
            CodeMemberMethod init = new CodeMemberMethod();
            init.Name = "InitializeComponent";
            init.Attributes = MemberAttributes.Private | MemberAttributes.Final;
            CodeThisReferenceExpression me = new CodeThisReferenceExpression();

            if (Script != null)
            {
                CodeTypeReference rm = new CodeTypeReference(typeof(ComponentResourceManager));
                init.Statements.Add(new CodeVariableDeclarationStatement(rm, "resources",
                    new CodeObjectCreateExpression(rm, new CodeTypeOfExpression(className))));
            }
            ArrayList elements = RpxLayout.ComponentElements(layout);
            foreach (XmlElement e in elements)
            {
                string name = e.GetAttribute("Name"), kind = e.GetAttribute("Type");
                if (kind.IndexOf('.') < 0) kind = "DataDynamics.ActiveReports." + kind;
                CodeMemberField field = new CodeMemberField(kind, name);
                field.Attributes = MemberAttributes.Private;
                type.Members.Add(field);
                init.Statements.Add(new CodeAssignStatement(new CodeFieldReferenceExpression(me, name), new CodeObjectCreateExpression(kind)));
            }
            foreach (XmlElement e in elements)
                foreach (XmlAttribute a in e.Attributes)
                    if (a.Name != "Name" && a.Name != "Type")
                        init.Statements.Add(new CodeAssignStatement(
                            new CodePropertyReferenceExpression(new CodeFieldReferenceExpression(me, e.GetAttribute("Name")), a.Name), Value(a.Value)));
            foreach (XmlElement e in elements)
            {
                XmlElement parent = RpxLayout.Parent(e);
                CodeExpression owner = parent == null
                    ? (CodeExpression)new CodePropertyReferenceExpression(me, "Sections")
                    : new CodePropertyReferenceExpression(new CodeFieldReferenceExpression(me, parent.GetAttribute("Name")), "Controls");
                init.Statements.Add(new CodeMethodInvokeExpression(owner, "Add", new CodeFieldReferenceExpression(me, e.GetAttribute("Name"))));
            }
            foreach (XmlAttribute a in layout.DocumentElement.Attributes)
                if (a.Name != "Version")
                    init.Statements.Add(new CodeAssignStatement(new CodePropertyReferenceExpression(me, a.Name), Value(a.Value)));
            if (Script != null)
                init.Statements.Add(new CodeAssignStatement(new CodePropertyReferenceExpression(me, "Script"),
                    new CodeMethodInvokeExpression(new CodeVariableReferenceExpression("resources"), "GetString", new CodePrimitiveExpression(ScriptResource))));
            type.Members.Add(init);
            return type;
        }

        /// <summary>The report's .resx: the root's design-time Localizable value and its script, when the layout has one.</summary>
        public MemoryStream GenerateResources()
        {
            MemoryStream buffer = new MemoryStream();
            ResXResourceWriter writer = new ResXResourceWriter(buffer);
            writer.AddMetadata("$this.Localizable", false);
            if (Script != null) writer.AddResource(ScriptResource, Script);
            writer.Generate();
            buffer.Position = 0;
            return buffer;
        }

        public override void Dispose()
        {
            manager.Terminate(null);
            host = null;
        }

        string Script
        {
            get
            {
                XmlNode script = layout == null ? null : layout.DocumentElement.SelectSingleNode("Script");
                return script == null ? null : script.InnerText;
            }
        }

        static CodeExpression Value(string text)
        {
            bool b;
            float f;
            if (bool.TryParse(text, out b)) return new CodePrimitiveExpression(b);
            if (float.TryParse(text, NumberStyles.Float, CultureInfo.InvariantCulture, out f)) return new CodePrimitiveExpression(f);
            return new CodePrimitiveExpression(text);
        }
    }

    /// <summary>The serialization manager of one load: its session lasts until Terminate.</summary>
    public class DesignerSerializationManager : System.ComponentModel.Design.Serialization.DesignerSerializationManager
    {
        IDisposable session;

        internal void Begin()
        {
            if (session == null) session = CreateSession();
        }

        /// <summary>Ends the session; its errors are copied to the given list when there is one.</summary>
        public void Terminate(IList errors)
        {
            if (session == null) return;
            if (errors != null)
                foreach (object e in Errors) errors.Add(e);
            session.Dispose();
            session = null;
        }
    }
}
