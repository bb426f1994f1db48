/*
 * Adapts a Java object that implements java.util.List to the C# List interface. The static
 * constructor looks up each List method once on the java/util/List interface and stores one handle
 * per Java overload. Each C# method forwards to the wrapped reference through its handle, boxing
 * any arguments into an object array in descriptor order. Results come back as C# primitives, as
 * new java.lang.Object wrappers, as new JNIImpl wrappers for List, Iterator and ListIterator, or
 * as arrays read through JObjectArray. Instances only wrap an existing reference, such as the one
 * subList returns here.
 */
using Caffeine.Jni;

namespace java.util
{
    public sealed class ListJNIImpl : java.lang.Object, List
    {
        private static readonly JClass clazz;
        private static readonly JMethod add_mid0;
        private static readonly JMethod add_mid1;
        private static readonly JMethod remove_mid2;
        private static readonly JMethod remove_mid3;
        private static readonly JMethod get_mid4;
        private static readonly JMethod equals_mid5;
        private static readonly JMethod hashCode_mid6;
        private static readonly JMethod indexOf_mid7;
        private static readonly JMethod clear_mid8;
        private static readonly JMethod contains_mid9;
        private static readonly JMethod isEmpty_mid10;
        private static readonly JMethod lastIndexOf_mid11;
        private static readonly JMethod size_mid12;
        private static readonly JMethod subList_mid13;
        private static readonly JMethod toArray_mid14;
        private static readonly JMethod toArray_mid15;
        private static readonly JMethod addAll_mid16;
        private static readonly JMethod addAll_mid17;
        private static readonly JMethod iterator_mid18;
        private static readonly JMethod set_mid19;
        private static readonly JMethod containsAll_mid20;
        private static readonly JMethod listIterator_mid21;
        private static readonly JMethod listIterator_mid22;
        private static readonly JMethod removeAll_mid23;
        private static readonly JMethod retainAll_mid24;
        public static JClass JClass
        {
            get { return clazz; }
        }
        static ListJNIImpl()
        {
            // Lookups target the interface, so every descriptor must match a List declaration; if
            // any lookup throws, the type initializer fails and the whole class becomes unusable.
            clazz = JClass.ForName("java/util/List");
            // add has two Java forms: (Object)Z appends and reports a change, while (I Object)V
            // inserts at an index and returns nothing; the C# overloads map to them by parameter
            // list.
            add_mid0 = clazz.GetMethod("add", "(Ljava/lang/Object;)Z");
            add_mid1 = clazz.GetMethod("add", "(ILjava/lang/Object;)V");
            // remove(Object) and remove(int) are separate handles; in C#, an int argument binds to
            // remove(int) and removes by index, so removing by value needs a java.lang.Object
            // argument.
            remove_mid2 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Z");
            remove_mid3 = clazz.GetMethod("remove", "(I)Ljava/lang/Object;");
            get_mid4 = clazz.GetMethod("get", "(I)Ljava/lang/Object;");
            equals_mid5 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid6 = clazz.GetMethod("hashCode", "()I");
            indexOf_mid7 = clazz.GetMethod("indexOf", "(Ljava/lang/Object;)I");
            clear_mid8 = clazz.GetMethod("clear", "()V");
            contains_mid9 = clazz.GetMethod("contains", "(Ljava/lang/Object;)Z");
            isEmpty_mid10 = clazz.GetMethod("isEmpty", "()Z");
            lastIndexOf_mid11 = clazz.GetMethod("lastIndexOf", "(Ljava/lang/Object;)I");
            size_mid12 = clazz.GetMethod("size", "()I");
            subList_mid13 = clazz.GetMethod("subList", "(II)Ljava/util/List;");
            toArray_mid14 = clazz.GetMethod("toArray", "()[Ljava/lang/Object;");
            toArray_mid15 = clazz.GetMethod("toArray", "([Ljava/lang/Object;)[Ljava/lang/Object;");
            addAll_mid16 = clazz.GetMethod("addAll", "(ILjava/util/Collection;)Z");
            addAll_mid17 = clazz.GetMethod("addAll", "(Ljava/util/Collection;)Z");
            iterator_mid18 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
            set_mid19 = clazz.GetMethod("set", "(ILjava/lang/Object;)Ljava/lang/Object;");
            containsAll_mid20 = clazz.GetMethod("containsAll", "(Ljava/util/Collection;)Z");
            listIterator_mid21 = clazz.GetMethod("listIterator", "()Ljava/util/ListIterator;");
            listIterator_mid22 = clazz.GetMethod("listIterator", "(I)Ljava/util/ListIterator;");
            removeAll_mid23 = clazz.GetMethod("removeAll", "(Ljava/util/Collection;)Z");
            retainAll_mid24 = clazz.GetMethod("retainAll", "(Ljava/util/Collection;)Z");
        }
        public ListJNIImpl(JObject other) : base(other)
        {

        }
        /// <summary>
        /// Returns the Java boolean unchanged; under the List contract it is true when the list
        /// changed.
        /// </summary>
        public bool add(java.lang.Object arg0)
        {
            var _method = add_mid0;
            var _self = this;
            bool _result;
            var _args = new object[] { arg0 };
            _result = _method.CallBoolean(_self, _args);
            return _result;
        }
        /// <summary>
        /// The index comes first to match the (ILjava/lang/Object;)V descriptor; in Java, elements
        /// at and after arg0 shift up by one, so add(0, x) on [a, b] gives [x, a, b].
        /// </summary>
        public void add(int arg0, java.lang.Object arg1)
        {
            var _method = add_mid1;
            var _self = this;
            var _args = new object[] { arg0, arg1 };
            _method.CallVoid(_self, _args);
        }
        public bool remove(java.lang.Object arg0)
        {
            var _method = remove_mid2;
            var _self = this;
            bool _result;
            var _args = new object[] { arg0 };
            _result = _method.CallBoolean(_self, _args);
            return _result;
        }
        /// <summary>
        /// Removes by index and returns the removed element, whose Java reference is wrapped in a
        /// new java.lang.Object; for [a, b, c], remove(1) returns b and leaves [a, c].
        /// </summary>
        public java.lang.Object remove(int arg0)
        {
            var _method = remove_mid3;
            var _self = this;
            java.lang.Object _result;
            var _args = new object[] { arg0 };
            _result = new java.lang.Object(_method.CallObject(_self, _args));
            return _result;
        }
        /// <summary>
        /// Each call wraps the returned reference in a new java.lang.Object, so two gets of the
        /// same index give different C# objects for the same Java element; do not compare them by
        /// C# reference identity.
        /// </summary>
        public java.lang.Object get(int arg0)
        {
            var _method = get_mid4;
            var _self = this;
            java.lang.Object _result;
            var _args = new object[] { arg0 };
            _result = new java.lang.Object(_method.CallObject(_self, _args));
            return _result;
        }
        /// <summary>
        /// Compares through Java's List.equals, so the result depends on the Java elements, not on
        /// which C# wrappers are involved.
        /// </summary>
        public bool equals(java.lang.Object arg0)
        {
            var _method = equals_mid5;
            var _self = this;
            bool _result;
            var _args = new object[] { arg0 };
            _result = _method.CallBoolean(_self, _args);
            return _result;
        }
        public int hashCode()
        {
            var _method = hashCode_mid6;
            var _self = this;
            int _result;
            _result = _method.CallInt(_self);
            return _result;
        }
        /// <summary>
        /// The Java result is -1 when the element is absent; lastIndexOf below searches from the
        /// end instead, so for [a, b, a] indexOf(a) is 0 and lastIndexOf(a) is 2.
        /// </summary>
        public int indexOf(java.lang.Object arg0)
        {
            var _method = indexOf_mid7;
            var _self = this;
            int _result;
            var _args = new object[] { arg0 };
            _result = _method.CallInt(_self, _args);
            return _result;
        }
        /// <summary>
        /// No arguments, so the cached handle is called directly without an args array.
        /// </summary>
        public void clear()
        {
            clear_mid8.CallVoid(this);
        }
        public bool contains(java.lang.Object arg0)
        {
            var _method = contains_mid9;
            var _self = this;
            bool _result;
            var _args = new object[] { arg0 };
            _result = _method.CallBoolean(_self, _args);
            return _result;
        }
        public bool isEmpty()
        {
            var _method = isEmpty_mid10;
            var _self = this;
            bool _result;
            _result = _method.CallBoolean(_self);
            return _result;
        }
        public int lastIndexOf(java.lang.Object arg0)
        {
            var _method = lastIndexOf_mid11;
            var _self = this;
            int _result;
            var _args = new object[] { arg0 };
            _result = _method.CallInt(_self, _args);
            return _result;
        }
        public int size()
        {
            var _method = size_mid12;
            var _self = this;
            int _result;
            _result = _method.CallInt(_self);
            return _result;
        }
        /// <summary>
        /// Wraps the returned Java list in a new ListJNIImpl; arg0 is the inclusive start and arg1
        /// the exclusive end, so subList(1, 3) on [a, b, c, d] holds [b, c], and in Java that
        /// sublist is a view backed by this list.
        /// </summary>
        public List subList(int arg0, int arg1)
        {
            var _method = subList_mid13;
            var _self = this;
            List _result;
            var _args = new object[] { arg0, arg1 };
            _result = new ListJNIImpl(_method.CallObject(_self, _args));
            return _result;
        }
        /// <summary>
        /// Reads the returned Java array through JObjectArray and casts its Elements to
        /// java.lang.Object[].
        /// </summary>
        public java.lang.Object[] toArray()
        {
            var _method = toArray_mid14;
            var _self = this;
            JObject _result_obj;
            _result_obj = _method.CallObject(_self);
            JObjectArray _arr = new JObjectArray(_result_obj);
            return (java.lang.Object[])_arr.Elements;
        }
        /// <summary>
        /// The supplied array is wrapped in an args array, as the other methods do, so it reaches
        /// Java as the single toArray argument.
        /// </summary>
        public java.lang.Object[] toArray(java.lang.Object[] arg0)
        {
            var _method = toArray_mid15;
            var _self = this;
            JObject _result_obj;
            var _args = new object[] { arg0 };
            _result_obj = _method.CallObject(_self, _args);
            JObjectArray _arr = new JObjectArray(_result_obj);
            return (java.lang.Object[])_arr.Elements;
        }
        /// <summary>
        /// Descriptor order puts the index first; the collection's elements are inserted from
        /// position arg0, and the boolean reports whether the list changed.
        /// </summary>
        public bool addAll(int arg0, Collection arg1)
        {
            var _method = addAll_mid16;
            var _self = this;
            bool _result;
            var _args = new object[] { arg0, arg1 };
            _result = _method.CallBoolean(_self, _args);
            return _result;
        }
        public bool addAll(Collection arg0)
        {
            var _method = addAll_mid17;
            var _self = this;
            bool _result;
            var _args = new object[] { arg0 };
            _result = _method.CallBoolean(_self, _args);
            return _result;
        }
        /// <summary>
        /// The returned Java Iterator is wrapped in IteratorJNIImpl.
        /// </summary>
        public Iterator iterator()
        {
            var _method = iterator_mid18;
            var _self = this;
            Iterator _result;
            _result = new IteratorJNIImpl(_method.CallObject(_self));
            return _result;
        }
        /// <summary>
        /// Replaces the element at arg0 and returns the previous one wrapped in a new
        /// java.lang.Object; for [a, b], set(1, c) returns b and leaves [a, c].
        /// </summary>
        public java.lang.Object set(int arg0, java.lang.Object arg1)
        {
            var _method = set_mid19;
            var _self = this;
            java.lang.Object _result;
            var _args = new object[] { arg0, arg1 };
            _result = new java.lang.Object(_method.CallObject(_self, _args));
            return _result;
        }
        public bool containsAll(Collection arg0)
        {
            var _method = containsAll_mid20;
            var _self = this;
            bool _result;
            var _args = new object[] { arg0 };
            _result = _method.CallBoolean(_self, _args);
            return _result;
        }
        public ListIterator listIterator()
        {
            var _method = listIterator_mid21;
            var _self = this;
            ListIterator _result;
            _result = new ListIteratorJNIImpl(_method.CallObject(_self));
            return _result;
        }
        /// <summary>
        /// The int sets the starting position: listIterator(2) on [a, b, c] starts before c, so its
        /// first next() returns c.
        /// </summary>
        public ListIterator listIterator(int arg0)
        {
            var _method = listIterator_mid22;
            var _self = this;
            ListIterator _result;
            var _args = new object[] { arg0 };
            _result = new ListIteratorJNIImpl(_method.CallObject(_self, _args));
            return _result;
        }
        /// <summary>
        /// removeAll drops every element found in arg0 and retainAll below keeps only those; for
        /// [a, b, c] and {b}, removeAll leaves [a, c] and retainAll leaves [b], and each returns
        /// true when the list changed.
        /// </summary>
        public bool removeAll(Collection arg0)
        {
            var _method = removeAll_mid23;
            var _self = this;
            bool _result;
            var _args = new object[] { arg0 };
            _result = _method.CallBoolean(_self, _args);
            return _result;
        }
        public bool retainAll(Collection arg0)
        {
            var _method = retainAll_mid24;
            var _self = this;
            bool _result;
            var _args = new object[] { arg0 };
            _result = _method.CallBoolean(_self, _args);
            return _result;
        }
    }
}
