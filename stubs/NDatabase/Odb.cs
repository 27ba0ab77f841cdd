// Stand-in for the NDatabase object database (OdbFactory, IOdb, IQuery, NonPersistentAttribute), which is not to be had.
// It keeps the stored object graphs in one file: BinaryFormatter writes them, and a surrogate walks the fields of every
// class that is not [Serializable] (the settings containers), leaving out fields marked [NonPersistent] and event
// delegates. The file is read on Open and written on Dispose after a Store or Delete, never on Open.
using System;
using System.Collections.Generic;
using System.IO;
using System.Reflection;
using System.Runtime.Serialization;
using System.Runtime.Serialization.Formatters.Binary;
using NDatabase.Api;

namespace NDatabase
{
    public static class OdbFactory
    {
        public static IOdb Open(string fileName)
        {
            return new Odb(fileName);
        }
    }

    internal sealed class Odb : IOdb
    {
        private readonly string _fileName;
        private readonly List<object> _objects = new List<object>();
        private bool _changed;

        internal Odb(string fileName)
        {
            _fileName = fileName;
            if (File.Exists(fileName) && new FileInfo(fileName).Length > 0)
            {
                using (var stream = File.OpenRead(fileName))
                    _objects.AddRange((object[])NewFormatter().Deserialize(stream));
            }
        }

        public IQuery Query<T>() where T : class
        {
            return new Query(_objects);
        }

        public void Store<T>(T plainObject) where T : class
        {
            if (!_objects.Contains(plainObject)) _objects.Add(plainObject);
            _changed = true;
        }

        public void Delete<T>(T plainObject) where T : class
        {
            _objects.Remove(plainObject);
            _changed = true;
        }

        public void Dispose()
        {
            if (!_changed) return;
            using (var stream = File.Create(_fileName))
                NewFormatter().Serialize(stream, _objects.ToArray());
            _changed = false;
        }

        private static BinaryFormatter NewFormatter()
        {
            return new BinaryFormatter { SurrogateSelector = new FieldSurrogateSelector() };
        }
    }

    internal sealed class Query : IQuery
    {
        private readonly List<object> _objects;

        internal Query(List<object> objects)
        {
            _objects = objects;
        }

        public List<T> Execute<T>()
        {
            var result = new List<T>();
            foreach (var o in _objects)
                if (o is T) result.Add((T)o);
            return result;
        }
    }

    /// <summary>Gives the field-walking surrogate to every class that is not [Serializable].</summary>
    internal sealed class FieldSurrogateSelector : ISurrogateSelector
    {
        private static readonly FieldSurrogate Surrogate = new FieldSurrogate();
        private ISurrogateSelector _next;

        public void ChainSelector(ISurrogateSelector selector) { _next = selector; }
        public ISurrogateSelector GetNextSelector() { return _next; }

        public ISerializationSurrogate GetSurrogate(Type type, StreamingContext context, out ISurrogateSelector selector)
        {
            if (!type.IsSerializable && !type.IsArray && !typeof(Delegate).IsAssignableFrom(type))
            {
                selector = this;
                return Surrogate;
            }
            selector = null;
            return null;
        }
    }

    internal sealed class FieldSurrogate : ISerializationSurrogate
    {
        public void GetObjectData(object obj, SerializationInfo info, StreamingContext context)
        {
            foreach (var field in PersistentFields(obj.GetType()))
                info.AddValue(Key(field), field.GetValue(obj), field.FieldType);
        }

        public object SetObjectData(object obj, SerializationInfo info, StreamingContext context, ISurrogateSelector selector)
        {
            foreach (var field in PersistentFields(obj.GetType()))
            {
                try
                {
                    field.SetValue(obj, info.GetValue(Key(field), field.FieldType));
                }
                catch (SerializationException)
                {
                    // a field added since the file was written keeps its default
                }
            }
            return obj;
        }

        private static string Key(FieldInfo field)
        {
            return field.DeclaringType.FullName + "." + field.Name;
        }

        private static IEnumerable<FieldInfo> PersistentFields(Type type)
        {
            for (var t = type; t != null && t != typeof(object); t = t.BaseType)
            {
                foreach (var field in t.GetFields(BindingFlags.Instance | BindingFlags.Public | BindingFlags.NonPublic | BindingFlags.DeclaredOnly))
                {
                    if (field.IsDefined(typeof(NonPersistentAttribute), false)) continue;
                    if (typeof(Delegate).IsAssignableFrom(field.FieldType)) continue;
                    yield return field;
                }
            }
        }
    }
}

namespace NDatabase.Api
{
    public interface IOdb : IDisposable
    {
        IQuery Query<T>() where T : class;
        void Store<T>(T plainObject) where T : class;
        void Delete<T>(T plainObject) where T : class;
    }

    public interface IQuery
    {
        List<T> Execute<T>();
    }

    /// <summary>Marks a field that is not written to the database file.</summary>
    [AttributeUsage(AttributeTargets.Field)]
    public sealed class NonPersistentAttribute : Attribute
    {
    }
}
