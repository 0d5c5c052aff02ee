// Stand-in for the persistence layer of the DevExpress.Xpo namespace: persistent objects kept in
// one XML file beside the program, read on first use and written on each Save and Delete, with
// collections queried by criteria and associations between the objects.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Globalization;
using System.IO;
using System.Reflection;
using System.Xml;
using DevExpress.Data.Filtering;
using DevExpress.Xpo.DB;

namespace DevExpress.Xpo.DB {
    public enum SortingDirection { Ascending, Descending }
}

namespace DevExpress.Xpo {
    [AttributeUsage(AttributeTargets.Field | AttributeTargets.Property)]
    public sealed class AssociationAttribute : Attribute {
        public AssociationAttribute(string name) : this(name, null) {
        }
        public AssociationAttribute(string name, Type elementType) {
            Name = name;
            ElementType = elementType;
        }
        public string Name { get; private set; }
        public Type ElementType { get; private set; }
    }

    [AttributeUsage(AttributeTargets.Field | AttributeTargets.Property)]
    public sealed class AggregatedAttribute : Attribute {
    }

    /// <summary>
    /// Names the database column type; the XML store keeps every value as text, so it changes nothing.
    /// </summary>
    [AttributeUsage(AttributeTargets.Field | AttributeTargets.Property)]
    public sealed class DbTypeAttribute : Attribute {
        public DbTypeAttribute(string dbType) {
        }
    }

    public class SortProperty {
        public SortProperty(string propertyName, SortingDirection direction) {
            PropertyName = propertyName;
            Direction = direction;
        }
        public string PropertyName { get; private set; }
        public SortingDirection Direction { get; private set; }
    }

    /// <summary>
    /// The store: every saved object, by type, in one XML file. Objects read from the file are
    /// kept, so each stored object has one instance.
    /// </summary>
    public class Session {
        static Session defaultSession;
        readonly string path;
        readonly object sync = new object();
        Dictionary<int, XPObject> objects;
        int lastOid;

        public Session(string path) {
            this.path = path;
        }

        /// <summary>
        /// The session of objects made without one: a file named after the program, beside it.
        /// </summary>
        public static Session DefaultSession {
            get {
                if (defaultSession == null) {
                    System.Reflection.Assembly entry = System.Reflection.Assembly.GetEntryAssembly();
                    string name = entry == null ? "store" : entry.GetName().Name;
                    defaultSession = new Session(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, name + ".xpo.xml"));
                }
                return defaultSession;
            }
            set { defaultSession = value; }
        }

        internal List<XPObject> GetObjects(Type type) {
            lock (sync) {
                Load();
                List<XPObject> result = new List<XPObject>();
                foreach (XPObject item in objects.Values) {
                    if (type.IsInstanceOfType(item))
                        result.Add(item);
                }
                return result;
            }
        }

        internal void Save(XPObject item) {
            lock (sync) {
                Load();
                if (item.Oid == 0)
                    item.Oid = ++lastOid;
                objects[item.Oid] = item;
                Write();
            }
        }

        internal void Delete(XPObject item) {
            lock (sync) {
                Load();
                if (objects.Remove(item.Oid))
                    Write();
            }
        }

        static IEnumerable<MemberInfo> Columns(Type type) {
            foreach (FieldInfo field in type.GetFields(BindingFlags.Public | BindingFlags.Instance)) {
                if (!field.IsInitOnly && IsColumnType(field.FieldType))
                    yield return field;
            }
            foreach (PropertyInfo property in type.GetProperties(BindingFlags.Public | BindingFlags.Instance)) {
                if (property.CanRead && property.CanWrite && property.GetIndexParameters().Length == 0
                    && property.Name != "Oid" && IsColumnType(property.PropertyType))
                    yield return property;
            }
        }

        static bool IsColumnType(Type type) {
            return type.IsPrimitive || type.IsEnum || type == typeof(string) || type == typeof(DateTime)
                || type == typeof(decimal) || typeof(XPObject).IsAssignableFrom(type);
        }

        internal static Type MemberType(MemberInfo member) {
            FieldInfo field = member as FieldInfo;
            return field != null ? field.FieldType : ((PropertyInfo)member).PropertyType;
        }

        static object GetValue(MemberInfo member, object target) {
            FieldInfo field = member as FieldInfo;
            return field != null ? field.GetValue(target) : ((PropertyInfo)member).GetValue(target, null);
        }

        internal static void SetValue(MemberInfo member, object target, object value) {
            FieldInfo field = member as FieldInfo;
            if (field != null)
                field.SetValue(target, value);
            else
                ((PropertyInfo)member).SetValue(target, value, null);
        }

        void Write() {
            string temp = path + ".tmp";
            // Carriage returns are written as character references, so that text keeps its CR LF line ends.
            XmlWriterSettings settings = new XmlWriterSettings { Indent = true, NewLineHandling = NewLineHandling.Entitize };
            using (XmlWriter writer = XmlWriter.Create(temp, settings)) {
                writer.WriteStartElement("store");
                writer.WriteAttributeString("lastOid", lastOid.ToString(CultureInfo.InvariantCulture));
                foreach (XPObject item in objects.Values) {
                    writer.WriteStartElement("object");
                    writer.WriteAttributeString("type", item.GetType().FullName);
                    writer.WriteAttributeString("oid", item.Oid.ToString(CultureInfo.InvariantCulture));
                    foreach (MemberInfo member in Columns(item.GetType())) {
                        object value = GetValue(member, item);
                        if (value == null)
                            continue;
                        writer.WriteStartElement("member");
                        writer.WriteAttributeString("name", member.Name);
                        XPObject reference = value as XPObject;
                        if (reference != null)
                            writer.WriteString(reference.Oid.ToString(CultureInfo.InvariantCulture));
                        else if (value is DateTime)
                            writer.WriteString(((DateTime)value).ToString("o", CultureInfo.InvariantCulture));
                        else
                            writer.WriteString(Convert.ToString(value, CultureInfo.InvariantCulture));
                        writer.WriteEndElement();
                    }
                    writer.WriteEndElement();
                }
                writer.WriteEndElement();
            }
            if (File.Exists(path))
                File.Delete(path);
            File.Move(temp, path);
        }

        void Load() {
            if (objects != null)
                return;
            objects = new Dictionary<int, XPObject>();
            if (!File.Exists(path))
                return;
            XmlDocument document = new XmlDocument();
            document.Load(path);
            lastOid = int.Parse(document.DocumentElement.GetAttribute("lastOid"), CultureInfo.InvariantCulture);
            List<KeyValuePair<XmlElement, XPObject>> read = new List<KeyValuePair<XmlElement, XPObject>>();
            foreach (XmlElement element in document.DocumentElement.SelectNodes("object")) {
                Type type = FindType(element.GetAttribute("type"));
                if (type == null)
                    continue;
                XPObject item = (XPObject)Activator.CreateInstance(type);
                item.Oid = int.Parse(element.GetAttribute("oid"), CultureInfo.InvariantCulture);
                objects[item.Oid] = item;
                read.Add(new KeyValuePair<XmlElement, XPObject>(element, item));
            }
            // References are set once every object exists, whatever the order in the file.
            foreach (KeyValuePair<XmlElement, XPObject> pair in read) {
                Dictionary<string, MemberInfo> columns = new Dictionary<string, MemberInfo>();
                foreach (MemberInfo member in Columns(pair.Value.GetType()))
                    columns[member.Name] = member;
                foreach (XmlElement element in pair.Key.SelectNodes("member")) {
                    MemberInfo member;
                    if (!columns.TryGetValue(element.GetAttribute("name"), out member))
                        continue;
                    SetValue(member, pair.Value, Parse(MemberType(member), element.InnerText));
                }
            }
        }

        object Parse(Type type, string text) {
            if (typeof(XPObject).IsAssignableFrom(type)) {
                XPObject reference;
                objects.TryGetValue(int.Parse(text, CultureInfo.InvariantCulture), out reference);
                return reference;
            }
            if (type == typeof(string))
                return text;
            if (type == typeof(DateTime))
                return DateTime.Parse(text, CultureInfo.InvariantCulture, DateTimeStyles.RoundtripKind);
            if (type.IsEnum)
                return Enum.Parse(type, text);
            return Convert.ChangeType(text, type, CultureInfo.InvariantCulture);
        }

        static Type FindType(string fullName) {
            foreach (System.Reflection.Assembly assembly in AppDomain.CurrentDomain.GetAssemblies()) {
                Type type = assembly.GetType(fullName, false);
                if (type != null)
                    return type;
            }
            return null;
        }
    }

    /// <summary>
    /// A persistent object: its public fields and properties are kept by its session under an
    /// Oid given on first save. Collection properties marked with an association hold the objects
    /// whose member of the same association points back at this one.
    /// </summary>
    public class XPObject : IEditableObject {
        readonly Session session;
        readonly Dictionary<string, XPCollection> collections = new Dictionary<string, XPCollection>();

        public XPObject() : this(Session.DefaultSession) {
        }

        public XPObject(Session session) {
            this.session = session ?? Session.DefaultSession;
        }

        [Browsable(false)]
        public int Oid { get; internal set; }

        internal Session Session { get { return session; } }

        /// <summary>
        /// Stores this object and the objects of its association collections.
        /// </summary>
        public void Save() {
            Save(new HashSet<XPObject>());
        }

        void Save(HashSet<XPObject> saved) {
            if (!saved.Add(this))
                return;
            session.Save(this);
            foreach (XPCollection collection in collections.Values) {
                foreach (XPObject item in collection)
                    item.Save(saved);
            }
        }

        /// <summary>
        /// Removes this object from the store, with the objects of its aggregated associations.
        /// </summary>
        public void Delete() {
            foreach (PropertyInfo property in GetType().GetProperties(BindingFlags.Public | BindingFlags.Instance)) {
                if (property.IsDefined(typeof(AggregatedAttribute), true) && property.IsDefined(typeof(AssociationAttribute), true)) {
                    foreach (XPObject item in new ArrayList(GetCollection(property.Name)))
                        item.Delete();
                }
            }
            session.Delete(this);
        }

        /// <summary>
        /// Forgets the association collections read so far, so they are read again from the store.
        /// </summary>
        public void Reload() {
            // In this stub, Reload only drops the cached association collections. The object's own
            // member values are not read again, since the session loads the file once and then
            // keeps its instances. XPO's Reload, by contrast, rereads the object's state from the
            // store.
            collections.Clear();
        }

        protected XPCollection GetCollection(string propertyName) {
            XPCollection collection;
            if (!collections.TryGetValue(propertyName, out collection)) {
                PropertyInfo property = GetType().GetProperty(propertyName);
                AssociationAttribute association = (AssociationAttribute)Attribute.GetCustomAttribute(property, typeof(AssociationAttribute));
                collection = new XPCollection(this, association.ElementType, FindBackReference(association),
                    property.IsDefined(typeof(AggregatedAttribute), true));
                collections.Add(propertyName, collection);
            }
            return collection;
        }

        static MemberInfo FindBackReference(AssociationAttribute association) {
            foreach (MemberInfo member in association.ElementType.GetMembers(BindingFlags.Public | BindingFlags.Instance)) {
                AssociationAttribute other = (AssociationAttribute)Attribute.GetCustomAttribute(member, typeof(AssociationAttribute));
                if (other != null && other.Name == association.Name && other.ElementType == null)
                    return member;
            }
            throw new InvalidOperationException("No member of " + association.ElementType.Name + " for association " + association.Name);
        }

        void IEditableObject.BeginEdit() {
        }

        void IEditableObject.CancelEdit() {
        }

        /// <summary>
        /// A bound grid ends the edit of a row: the row is stored.
        /// </summary>
        void IEditableObject.EndEdit() {
            Save();
        }
    }

    /// <summary>
    /// The stored objects of a type that fit a criteria, sorted; or, made by an object for an
    /// association property, the objects that point back at that owner.
    /// </summary>
    public class XPCollection : IBindingList {
        readonly Type objectType;
        readonly CriteriaOperator criteria;
        readonly SortProperty[] sorting;
        readonly XPObject owner;
        readonly MemberInfo backReference;
        readonly bool aggregated;
        List<object> items;
        int topReturnedObjects;

        public XPCollection(Type objectType, CriteriaOperator criteria, params SortProperty[] sorting) {
            this.objectType = objectType;
            this.criteria = criteria;
            this.sorting = sorting ?? new SortProperty[0];
        }

        internal XPCollection(XPObject owner, Type objectType, MemberInfo backReference, bool aggregated)
            : this(objectType, null) {
            this.owner = owner;
            this.backReference = backReference;
            this.aggregated = aggregated;
        }

        public event ListChangedEventHandler ListChanged;

        /// <summary>
        /// At most this many objects are returned; 0 returns all.
        /// </summary>
        public int TopReturnedObjects {
            get { return topReturnedObjects; }
            set { topReturnedObjects = value; items = null; }
        }

        List<object> Items {
            get {
                if (items == null)
                    items = Query();
                return items;
            }
        }

        List<object> Query() {
            Session session = owner != null ? owner.Session : Session.DefaultSession;
            List<XPObject> found = session.GetObjects(objectType);
            List<object> result = new List<object>();
            foreach (XPObject item in found) {
                if (owner != null ? ReferenceEquals(BinaryOperator.ReadMember(item, backReference.Name), owner)
                                  : criteria == null || criteria.Fit(item))
                    result.Add(item);
            }
            if (sorting.Length > 0)
                result = Sort(result);
            if (topReturnedObjects > 0 && result.Count > topReturnedObjects)
                result.RemoveRange(topReturnedObjects, result.Count - topReturnedObjects);
            return result;
        }

        List<object> Sort(List<object> list) {
            return DevExpress.Utils.StableSort.By(list, new List<SortProperty>(sorting).ConvertAll(sort =>
                new KeyValuePair<Func<object, object>, bool>(item => BinaryOperator.ReadPath(item, sort.PropertyName), sort.Direction == SortingDirection.Descending)));
        }

        public int Count { get { return Items.Count; } }

        public object this[int index] {
            get { return Items[index]; }
            set { throw new NotSupportedException(); }
        }

        public object Object(int index) {
            return Items[index];
        }

        public int Add(object newObject) {
            if (owner != null)
                Session.SetValue(backReference, newObject, owner);
            Items.Add(newObject);
            OnListChanged(new ListChangedEventArgs(ListChangedType.ItemAdded, Items.Count - 1));
            return Items.Count - 1;
        }

        /// <summary>
        /// Takes the object out; in an association its back reference is cleared, and in an
        /// aggregated one the object is deleted.
        /// </summary>
        public void Remove(object theObject) {
            int index = Items.IndexOf(theObject);
            if (index < 0)
                return;
            Items.RemoveAt(index);
            if (owner != null) {
                Session.SetValue(backReference, theObject, null);
                if (aggregated)
                    ((XPObject)theObject).Delete();
            }
            OnListChanged(new ListChangedEventArgs(ListChangedType.ItemDeleted, index));
        }

        public void Reload() {
            items = null;
            OnListChanged(new ListChangedEventArgs(ListChangedType.Reset, -1));
        }

        public IEnumerator GetEnumerator() {
            return Items.GetEnumerator();
        }

        void OnListChanged(ListChangedEventArgs e) {
            ListChangedEventHandler handler = ListChanged;
            if (handler != null)
                handler(this, e);
        }

        /// <summary>
        /// A new object of the collection's type, added to it (the new-item row of a bound grid).
        /// </summary>
        public object AddNew() {
            object item = Activator.CreateInstance(objectType);
            Add(item);
            return item;
        }

        public bool AllowNew { get { return true; } }
        public bool AllowEdit { get { return true; } }
        public bool AllowRemove { get { return true; } }
        public bool SupportsChangeNotification { get { return true; } }
        public bool SupportsSearching { get { return false; } }
        public bool SupportsSorting { get { return false; } }
        public bool IsSorted { get { return false; } }
        public PropertyDescriptor SortProperty { get { return null; } }
        public ListSortDirection SortDirection { get { return ListSortDirection.Ascending; } }
        public void AddIndex(PropertyDescriptor property) { }
        public void RemoveIndex(PropertyDescriptor property) { }
        public void ApplySort(PropertyDescriptor property, ListSortDirection direction) { throw new NotSupportedException(); }
        public int Find(PropertyDescriptor property, object key) { throw new NotSupportedException(); }
        public void RemoveSort() { throw new NotSupportedException(); }
        public bool IsReadOnly { get { return false; } }
        public bool IsFixedSize { get { return false; } }
        public bool IsSynchronized { get { return false; } }
        public object SyncRoot { get { return this; } }
        public void Clear() { throw new NotSupportedException(); }
        public bool Contains(object value) { return Items.Contains(value); }
        public int IndexOf(object value) { return Items.IndexOf(value); }
        public void Insert(int index, object value) { throw new NotSupportedException(); }
        public void RemoveAt(int index) { Remove(Items[index]); }
        public void CopyTo(Array array, int index) { ((ICollection)Items).CopyTo(array, index); }
    }
}
