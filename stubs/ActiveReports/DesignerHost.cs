// Stand-in for the ActiveReports designer's design-surface host: holds the named components of one
// report, their sites and services, and raises the host and component-change events.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.ComponentModel.Design.Serialization;

#pragma warning disable 67
namespace DataDynamics.ActiveReports
{
    public class DesignerHost : IDesignerLoaderHost, IContainer, IComponentChangeService
    {
        readonly ServiceContainer services;
        readonly SiteDictionary sites = new SiteDictionary();
        readonly List<IComponent> components = new List<IComponent>();
        IComponent root;
        bool loading;

        public DesignerHost(IServiceProvider parent)
        {
            services = new ServiceContainer(parent);
            services.AddService(typeof(IDesignerHost), this);
            services.AddService(typeof(IContainer), this);
            services.AddService(typeof(IComponentChangeService), this);
        }

        /// <summary>The sites of the components by name.</summary>
        public SiteDictionary Sites { get { return sites; } }

        public void LoadDocument(DesignerLoader loader)
        {
            loading = true;
            loader.BeginLoad(this);
        }

        public void EndLoad(string baseClassName, bool successful, ICollection errorCollection)
        {
            loading = false;
            if (LoadComplete != null) LoadComplete(this, EventArgs.Empty);
        }

        /// <summary>
        /// Empty in this stub, so nothing is reloaded; in the .NET contract,
        /// IDesignerLoaderHost.Reload reloads the design document.
        /// </summary>
        public void Reload() { }

        public IComponent RootComponent { get { return root; } }
        public string RootComponentClassName { get { return root == null ? null : root.GetType().FullName; } }
        public IContainer Container { get { return this; } }
        public bool Loading { get { return loading; } }
        public bool InTransaction { get { return false; } }
        public string TransactionDescription { get { return null; } }
        public ComponentCollection Components { get { return new ComponentCollection(components.ToArray()); } }

        public void Activate() { if (Activated != null) Activated(this, EventArgs.Empty); }
        public void Deactivate() { if (Deactivated != null) Deactivated(this, EventArgs.Empty); }

        public IComponent CreateComponent(Type componentClass) { return CreateComponent(componentClass, null); }
        public IComponent CreateComponent(Type componentClass, string name)
        {
            IComponent component = (IComponent)Activator.CreateInstance(componentClass);
            Add(component, name);
            return component;
        }

        public void Add(IComponent component) { Add(component, null); }
        public void Add(IComponent component, string name)
        {
            if (name == null) name = component.GetType().Name + (components.Count + 1);
            if (sites.ContainsKey(name)) throw new ArgumentException("Duplicate component name: " + name);
            if (ComponentAdding != null) ComponentAdding(this, new ComponentEventArgs(component));
            Site site = new Site(this, component, name);
            component.Site = site;
            sites.Add(name, site);
            components.Add(component);
            if (root == null) root = component;
            if (ComponentAdded != null) ComponentAdded(this, new ComponentEventArgs(component));
        }

        public void Remove(IComponent component)
        {
            if (component == null || component.Site == null || component.Site.Container != this) return;
            if (ComponentRemoving != null) ComponentRemoving(this, new ComponentEventArgs(component));
            sites.Remove(component.Site.Name);
            components.Remove(component);
            if (root == component) root = null;
            if (ComponentRemoved != null) ComponentRemoved(this, new ComponentEventArgs(component));
            component.Site = null;
        }

        public void DestroyComponent(IComponent component)
        {
            if (component == root)
                foreach (IComponent c in components.ToArray())
                    if (c != root) { Remove(c); c.Dispose(); }
            Remove(component);
            component.Dispose();
        }

        public DesignerTransaction CreateTransaction() { return CreateTransaction(null); }
        /// <summary>
        /// No transactions exist in this stub: this gives null and InTransaction stays false,
        /// whereas a .NET designer host hands back a DesignerTransaction object that callers commit
        /// or cancel.
        /// </summary>
        public DesignerTransaction CreateTransaction(string description) { return null; }
        /// <summary>
        /// Always null here, so no component has a designer; the .NET designer host returns the
        /// designer it created for each sited component.
        /// </summary>
        public IDesigner GetDesigner(IComponent component) { return null; }
        public Type GetType(string typeName) { return Type.GetType(typeName); }

        public object GetService(Type serviceType) { return services.GetService(serviceType); }
        public void AddService(Type serviceType, object serviceInstance) { services.AddService(serviceType, serviceInstance); }
        public void AddService(Type serviceType, object serviceInstance, bool promote) { services.AddService(serviceType, serviceInstance, promote); }
        public void AddService(Type serviceType, ServiceCreatorCallback callback) { services.AddService(serviceType, callback); }
        public void AddService(Type serviceType, ServiceCreatorCallback callback, bool promote) { services.AddService(serviceType, callback, promote); }
        public void RemoveService(Type serviceType) { services.RemoveService(serviceType); }
        public void RemoveService(Type serviceType, bool promote) { services.RemoveService(serviceType, promote); }

        public void OnComponentChanging(object component, MemberDescriptor member)
        {
            if (ComponentChanging != null) ComponentChanging(this, new ComponentChangingEventArgs(component, member));
        }
        public void OnComponentChanged(object component, MemberDescriptor member, object oldValue, object newValue)
        {
            if (ComponentChanged != null) ComponentChanged(this, new ComponentChangedEventArgs(component, member, oldValue, newValue));
        }

        public void Dispose()
        {
            foreach (IComponent c in components.ToArray()) Remove(c);
            services.Dispose();
        }

        public event EventHandler Activated, Deactivated, LoadComplete;
        public event DesignerTransactionCloseEventHandler TransactionClosed, TransactionClosing;
        public event EventHandler TransactionOpened, TransactionOpening;
        public event ComponentEventHandler ComponentAdded, ComponentAdding, ComponentRemoved, ComponentRemoving;
        public event ComponentChangedEventHandler ComponentChanged;
        public event ComponentChangingEventHandler ComponentChanging;
        public event ComponentRenameEventHandler ComponentRename;

        sealed class Site : ISite
        {
            readonly DesignerHost host;
            public Site(DesignerHost host, IComponent component, string name) { this.host = host; Component = component; Name = name; }
            public IComponent Component { get; private set; }
            public IContainer Container { get { return host; } }
            public bool DesignMode { get { return true; } }
            /// <summary>
            /// Renaming through this setter leaves the key in Sites unchanged and raises no
            /// ComponentRename, unlike a site in the .NET designer host, which raises that event on
            /// rename.
            /// </summary>
            public string Name { get; set; }
            public object GetService(Type serviceType) { return serviceType == typeof(ISite) ? this : host.GetService(serviceType); }
        }
    }

    /// <summary>Sites by component name; an unknown name gives null.</summary>
    public sealed class SiteDictionary : Dictionary<string, ISite>
    {
        public new ISite this[string name]
        {
            get { ISite site; return name != null && TryGetValue(name, out site) ? site : null; }
        }
    }
}
