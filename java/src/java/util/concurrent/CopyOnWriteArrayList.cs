/*
 * Exposes Java's java.util.concurrent.CopyOnWriteArrayList to .NET as a thin JNI proxy. The static
 * constructor looks up the Java class, three constructors and thirty-one method handles by name
 * and descriptor once. Every instance method then forwards its arguments to the wrapped Java list
 * and converts the result. Object results come back as plain java.lang.Object, java.lang.String or
 * interface wrappers such as ListJNIImpl, so an element's Java runtime class is not reflected in
 * its C# type.
 */
using Caffeine.Jni;

namespace java.util.concurrent
{
    public class CopyOnWriteArrayList : java.lang.Object, List, Collection, java.lang.Iterable, RandomAccess, java.lang.Cloneable, java.io.Serializable
    {
        /// <summary>
        /// These are set only in the static constructor and shared by all instances. Each pairs a
        /// Java name with a JNI descriptor, so overloads such as the two add methods need separate
        /// handles.
        /// </summary>
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JMethod add_mid0;
        private static readonly JMethod add_mid1;
        private static readonly JMethod remove_mid2;
        private static readonly JMethod remove_mid3;
        private static readonly JMethod get_mid4;
        private static readonly JMethod clone_mid5;
        private static readonly JMethod indexOf_mid6;
        private static readonly JMethod indexOf_mid7;
        private static readonly JMethod clear_mid8;
        private static readonly JMethod contains_mid9;
        private static readonly JMethod isEmpty_mid10;
        private static readonly JMethod lastIndexOf_mid11;
        private static readonly JMethod lastIndexOf_mid12;
        private static readonly JMethod size_mid13;
        private static readonly JMethod subList_mid14;
        private static readonly JMethod toArray_mid15;
        private static readonly JMethod toArray_mid16;
        private static readonly JMethod addAll_mid17;
        private static readonly JMethod addAll_mid18;
        private static readonly JMethod iterator_mid19;
        private static readonly JMethod set_mid20;
        private static readonly JMethod containsAll_mid21;
        private static readonly JMethod listIterator_mid22;
        private static readonly JMethod listIterator_mid23;
        private static readonly JMethod removeAll_mid24;
        private static readonly JMethod retainAll_mid25;
        private static readonly JMethod addAllAbsent_mid26;
        private static readonly JMethod addIfAbsent_mid27;
        private static readonly JMethod equals_mid28;
        private static readonly JMethod toString_mid29;
        private static readonly JMethod hashCode_mid30;
        static CopyOnWriteArrayList()
        {
            clazz = JClass.ForName("java/util/concurrent/CopyOnWriteArrayList");
            ctor0 = clazz.GetConstructor("(Ljava/util/Collection;)V");
            ctor1 = clazz.GetConstructor("()V");
            ctor2 = clazz.GetConstructor("([Ljava/lang/Object;)V");
            add_mid0 = clazz.GetMethod("add", "(Ljava/lang/Object;)Z");
            // The descriptor (ILjava/lang/Object;)V takes an index and then an element and returns
            // void. This separates it from the boolean add, which appends at the end.
            add_mid1 = clazz.GetMethod("add", "(ILjava/lang/Object;)V");
            remove_mid2 = clazz.GetMethod("remove", "(I)Ljava/lang/Object;");
            remove_mid3 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Z");
            get_mid4 = clazz.GetMethod("get", "(I)Ljava/lang/Object;");
            clone_mid5 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
            // In the start-index form the descriptor lists the element first and the int second,
            // the reverse of add, set and remove, which take the index first.
            indexOf_mid6 = clazz.GetMethod("indexOf", "(Ljava/lang/Object;I)I");
            indexOf_mid7 = clazz.GetMethod("indexOf", "(Ljava/lang/Object;)I");
            clear_mid8 = clazz.GetMethod("clear", "()V");
            contains_mid9 = clazz.GetMethod("contains", "(Ljava/lang/Object;)Z");
            isEmpty_mid10 = clazz.GetMethod("isEmpty", "()Z");
            lastIndexOf_mid11 = clazz.GetMethod("lastIndexOf", "(Ljava/lang/Object;)I");
            lastIndexOf_mid12 = clazz.GetMethod("lastIndexOf", "(Ljava/lang/Object;I)I");
            size_mid13 = clazz.GetMethod("size", "()I");
            subList_mid14 = clazz.GetMethod("subList", "(II)Ljava/util/List;");
            toArray_mid15 = clazz.GetMethod("toArray", "()[Ljava/lang/Object;");
            toArray_mid16 = clazz.GetMethod("toArray", "([Ljava/lang/Object;)[Ljava/lang/Object;");
            addAll_mid17 = clazz.GetMethod("addAll", "(ILjava/util/Collection;)Z");
            addAll_mid18 = clazz.GetMethod("addAll", "(Ljava/util/Collection;)Z");
            iterator_mid19 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
            set_mid20 = clazz.GetMethod("set", "(ILjava/lang/Object;)Ljava/lang/Object;");
            containsAll_mid21 = clazz.GetMethod("containsAll", "(Ljava/util/Collection;)Z");
            listIterator_mid22 = clazz.GetMethod("listIterator", "(I)Ljava/util/ListIterator;");
            listIterator_mid23 = clazz.GetMethod("listIterator", "()Ljava/util/ListIterator;");
            removeAll_mid24 = clazz.GetMethod("removeAll", "(Ljava/util/Collection;)Z");
            retainAll_mid25 = clazz.GetMethod("retainAll", "(Ljava/util/Collection;)Z");
            addAllAbsent_mid26 = clazz.GetMethod("addAllAbsent", "(Ljava/util/Collection;)I");
            addIfAbsent_mid27 = clazz.GetMethod("addIfAbsent", "(Ljava/lang/Object;)Z");
            equals_mid28 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid29 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid30 = clazz.GetMethod("hashCode", "()I");
        }

        /// <summary>
        /// Copies the elements of an existing Java collection into the new list, in that
        /// collection's iteration order.
        /// </summary>
        public CopyOnWriteArrayList(Collection arg0) : base(ctor0, new object[]{arg0}) { }
        public CopyOnWriteArrayList() : base(ctor1) { }
        /// <summary>
        /// The array is wrapped in an outer array explicitly so the array itself, not its elements,
        /// becomes the single constructor argument.
        /// </summary>
        public CopyOnWriteArrayList(java.lang.Object[] arg0) : base(ctor2, new object[]{arg0}) { }

        protected CopyOnWriteArrayList(JConstructor ctr, params object[] args) : base(ctr, args) { }
        
        public CopyOnWriteArrayList(JObject other) : base(other) { }
        
        public static JClass JClass { get => clazz;}
        
        /// <summary>
        /// The Java list copies its backing array on every mutation. So add, set, remove and the
        /// bulk methods below cost time in proportion to the list size, while reads take no lock.
        /// </summary>
        public virtual bool add(java.lang.Object arg0) => add_mid0.CallBoolean(this, arg0);
        public virtual void add(int arg0, java.lang.Object arg1) => add_mid1.CallVoid(this, arg0, arg1);
        /// <summary>
        /// C# overload resolution picks this form for an int argument and removes by position. Pass
        /// a java.lang.Object to remove by value and get a bool instead. The removed element comes
        /// back wrapped as java.lang.Object whatever its Java class.
        /// </summary>
        public virtual java.lang.Object remove(int arg0) => new java.lang.Object(remove_mid2.CallObject(this, arg0));
        public virtual bool remove(java.lang.Object arg0) => remove_mid3.CallBoolean(this, arg0);
        public virtual java.lang.Object get(int arg0) => new java.lang.Object(get_mid4.CallObject(this, arg0));
        public virtual java.lang.Object clone() => new java.lang.Object(clone_mid5.CallObject(this));
        /// <summary>
        /// Searches forward starting at index arg1. For example, on [a, b, a], indexOf(a, 1) yields
        /// 2, and -1 means no match.
        /// </summary>
        public virtual int indexOf(java.lang.Object arg0, int arg1) => indexOf_mid6.CallInt(this, arg0, arg1);
        public virtual int indexOf(java.lang.Object arg0) => indexOf_mid7.CallInt(this, arg0);
        public virtual void clear() => clear_mid8.CallVoid(this);
        public virtual bool contains(java.lang.Object arg0) => contains_mid9.CallBoolean(this, arg0);
        public virtual bool isEmpty() => isEmpty_mid10.CallBoolean(this);
        public virtual int lastIndexOf(java.lang.Object arg0) => lastIndexOf_mid11.CallInt(this, arg0);
        /// <summary>
        /// Searches backward from index arg1. For example, on [a, b, a], lastIndexOf(a, 1) yields
        /// 0.
        /// </summary>
        public virtual int lastIndexOf(java.lang.Object arg0, int arg1) => lastIndexOf_mid12.CallInt(this, arg0, arg1);
        public virtual int size() => size_mid13.CallInt(this);
        /// <summary>
        /// The Java sublist is a view backed by this list, not a copy, and it is wrapped as
        /// ListJNIImpl.
        /// </summary>
        public virtual List subList(int arg0, int arg1) => new ListJNIImpl(subList_mid14.CallObject(this, arg0, arg1));
        /// <summary>
        /// The returned Java array reference is wrapped in JObjectArray, and its Elements are cast
        /// to java.lang.Object[].
        /// </summary>
        public virtual java.lang.Object[] toArray() => (java.lang.Object[])new JObjectArray(toArray_mid15.CallObject(this)).Elements;
        public virtual java.lang.Object[] toArray(java.lang.Object[] arg0) => (java.lang.Object[])new JObjectArray(toArray_mid16.CallObject(this, arg0)).Elements;
        public virtual bool addAll(int arg0, Collection arg1) => addAll_mid17.CallBoolean(this, arg0, arg1);
        public virtual bool addAll(Collection arg0) => addAll_mid18.CallBoolean(this, arg0);
        /// <summary>
        /// Java iterators of this list walk a snapshot taken when iterator is called. Later changes
        /// are not seen, and removal through the iterator is not supported.
        /// </summary>
        public virtual Iterator iterator() => new IteratorJNIImpl(iterator_mid19.CallObject(this));
        public virtual java.lang.Object set(int arg0, java.lang.Object arg1) => new java.lang.Object(set_mid20.CallObject(this, arg0, arg1));
        public virtual bool containsAll(Collection arg0) => containsAll_mid21.CallBoolean(this, arg0);
        public virtual ListIterator listIterator(int arg0) => new ListIteratorJNIImpl(listIterator_mid22.CallObject(this, arg0));
        public virtual ListIterator listIterator() => new ListIteratorJNIImpl(listIterator_mid23.CallObject(this));
        public virtual bool removeAll(Collection arg0) => removeAll_mid24.CallBoolean(this, arg0);
        public virtual bool retainAll(Collection arg0) => retainAll_mid25.CallBoolean(this, arg0);
        /// <summary>
        /// Appends each element of arg0 not already present and returns how many were added. For
        /// example, list [a] given [a, b, b] gains a single b and the call returns 1.
        /// </summary>
        public virtual int addAllAbsent(Collection arg0) => addAllAbsent_mid26.CallInt(this, arg0);
        /// <summary>
        /// Returns false and leaves the list unchanged when an equal element is already present.
        /// </summary>
        public virtual bool addIfAbsent(java.lang.Object arg0) => addIfAbsent_mid27.CallBoolean(this, arg0);
        /// <summary>
        /// Together with toString and hashCode, this overrides the base wrappers so the Java list's
        /// own element-wise versions run.
        /// </summary>
        public override bool equals(java.lang.Object arg0) => equals_mid28.CallBoolean(this, arg0);
        public override java.lang.String toString() => new java.lang.String(toString_mid29.CallObject(this));
        public override int hashCode() => hashCode_mid30.CallInt(this);
    }
}
