/*
 * Wraps a Java ArrayList for C#, with the static constructor resolving the class once and one
 * handle per constructor and method, each keyed by name and descriptor. Every member forwards to
 * the Java list with this as the target, so the elements live on the Java side and reach C# only
 * through java.lang.Object proxies built fresh for each returned reference. Sub-lists and
 * iterators come back wrapped in ListJNIImpl, IteratorJNIImpl or ListIteratorJNIImpl, so they act
 * on the same Java list. Members that override the base list are reached even when called through
 * AbstractList or List.
 */
using System;
using Caffeine.Jni;

namespace java.util
{
    public class ArrayList : AbstractList, List, Collection, java.lang.Iterable, RandomAccess, java.lang.Cloneable, java.io.Serializable
    {
        public static JClass JClass
        {
            get { return clazz;}
        }

        private static readonly JClass clazz;
        /// <summary>
        /// add, remove, toArray, addAll and listIterator each have two overloads, which only their
        /// descriptors tell apart, so each overload gets its own handle.
        /// </summary>
        static ArrayList()
        {
            clazz = JClass.ForName("java/util/ArrayList");
            ctor0 = clazz.GetConstructor("(Ljava/util/Collection;)V");
            ctor1 = clazz.GetConstructor("()V");
            ctor2 = clazz.GetConstructor("(I)V");
            clone_mid0 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
            ensureCapacity_mid1 = clazz.GetMethod("ensureCapacity", "(I)V");
            trimToSize_mid2 = clazz.GetMethod("trimToSize", "()V");
            add_mid3 = clazz.GetMethod("add", "(ILjava/lang/Object;)V");
            add_mid4 = clazz.GetMethod("add", "(Ljava/lang/Object;)Z");
            remove_mid5 = clazz.GetMethod("remove", "(I)Ljava/lang/Object;");
            remove_mid6 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Z");
            get_mid7 = clazz.GetMethod("get", "(I)Ljava/lang/Object;");
            indexOf_mid8 = clazz.GetMethod("indexOf", "(Ljava/lang/Object;)I");
            clear_mid9 = clazz.GetMethod("clear", "()V");
            contains_mid10 = clazz.GetMethod("contains", "(Ljava/lang/Object;)Z");
            isEmpty_mid11 = clazz.GetMethod("isEmpty", "()Z");
            lastIndexOf_mid12 = clazz.GetMethod("lastIndexOf", "(Ljava/lang/Object;)I");
            size_mid13 = clazz.GetMethod("size", "()I");
            subList_mid14 = clazz.GetMethod("subList", "(II)Ljava/util/List;");
            toArray_mid15 = clazz.GetMethod("toArray", "()[Ljava/lang/Object;");
            toArray_mid16 = clazz.GetMethod("toArray", "([Ljava/lang/Object;)[Ljava/lang/Object;");
            addAll_mid17 = clazz.GetMethod("addAll", "(Ljava/util/Collection;)Z");
            addAll_mid18 = clazz.GetMethod("addAll", "(ILjava/util/Collection;)Z");
            iterator_mid19 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
            set_mid20 = clazz.GetMethod("set", "(ILjava/lang/Object;)Ljava/lang/Object;");
            listIterator_mid21 = clazz.GetMethod("listIterator", "(I)Ljava/util/ListIterator;");
            listIterator_mid22 = clazz.GetMethod("listIterator", "()Ljava/util/ListIterator;");
            removeAll_mid23 = clazz.GetMethod("removeAll", "(Ljava/util/Collection;)Z");
            retainAll_mid24 = clazz.GetMethod("retainAll", "(Ljava/util/Collection;)Z");
        }

        private static readonly JConstructor ctor0;
        /// <summary>
        /// The new list copies the given collection's elements in that collection's iteration
        /// order.
        /// </summary>
        public ArrayList(Collection arg0) : base(ctor0, arg0) {}

        private static readonly JConstructor ctor1;
        public ArrayList() : base(ctor1) {}

        private static readonly JConstructor ctor2;
        /// <summary>
        /// The argument sets the initial capacity, not the size, so the list starts empty, and Java
        /// rejects a negative value.
        /// </summary>
        public ArrayList(int arg0) : base(ctor2, arg0) {}

        protected ArrayList(JConstructor ctr, params object[] args) : base(ctr, args) {}

        public ArrayList(JObject other) : base(other) {}

        private static readonly JMethod clone_mid0;
        /// <summary>
        /// Java makes a shallow copy, so both lists share the same element objects, and the result
        /// is an untyped java.lang.Object proxy.
        /// </summary>
        public virtual new java.lang.Object clone() {
            return new java.lang.Object((clone_mid0.CallObject(this)));
        }

        private static readonly JMethod ensureCapacity_mid1;
        /// <summary>
        /// This can only grow the backing storage, and size() is unchanged afterwards.
        /// </summary>
        public virtual new void ensureCapacity(int arg0) {
            ensureCapacity_mid1.CallVoid(this, arg0);
        }

        private static readonly JMethod trimToSize_mid2;
        public virtual new void trimToSize() {
            trimToSize_mid2.CallVoid(this);
        }

        private static readonly JMethod add_mid3;
        /// <summary>
        /// Inserts at the index and shifts later elements right, so add(1, b) on [a, c] gives [a,
        /// b, c], and an index equal to size() appends.
        /// </summary>
        public override void add(int arg0, java.lang.Object arg1) {
            add_mid3.CallVoid(this, arg0, arg1);
        }

        private static readonly JMethod add_mid4;
        /// <summary>
        /// On a Java ArrayList this add returns true.
        /// </summary>
        public override bool add(java.lang.Object arg0) {
            return add_mid4.CallBoolean(this, arg0);
        }

        private static readonly JMethod remove_mid5;
        /// <summary>
        /// Removes by position and returns the removed element wrapped, so remove(1) on [a, b, c]
        /// returns b and leaves [a, c]; a java.lang.Object argument selects the other overload,
        /// which removes by equality instead.
        /// </summary>
        public override java.lang.Object remove(int arg0) {
            return new java.lang.Object((remove_mid5.CallObject(this, arg0)));
        }

        private static readonly JMethod remove_mid6;
        public override bool remove(java.lang.Object arg0) {
            return remove_mid6.CallBoolean(this, arg0);
        }

        private static readonly JMethod get_mid7;
        public override java.lang.Object get(int arg0) {
            return new java.lang.Object((get_mid7.CallObject(this, arg0)));
        }

        private static readonly JMethod indexOf_mid8;
        public override int indexOf(java.lang.Object arg0) {
            // Matching uses the Java equals method, and the result is -1 when no element matches.
            return indexOf_mid8.CallInt(this, arg0);
        }

        private static readonly JMethod clear_mid9;
        public override void clear() {
            clear_mid9.CallVoid(this);
        }

        private static readonly JMethod contains_mid10;
        public override bool contains(java.lang.Object arg0) {
            return contains_mid10.CallBoolean(this, arg0);
        }

        private static readonly JMethod isEmpty_mid11;
        public override bool isEmpty() {
            return isEmpty_mid11.CallBoolean(this);
        }

        private static readonly JMethod lastIndexOf_mid12;
        public override int lastIndexOf(java.lang.Object arg0) {
            return lastIndexOf_mid12.CallInt(this, arg0);
        }

        private static readonly JMethod size_mid13;
        public override int size() {
            return size_mid13.CallInt(this);
        }

        private static readonly JMethod subList_mid14;
        public override List subList(int arg0, int arg1) {
            // The start index is inclusive and the end index is exclusive, so subList(1, 3) of [a,
            // b, c, d] is a view of [b, c] that is backed by this list.
            return new ListJNIImpl((subList_mid14.CallObject(this, arg0, arg1)));
        }

        private static readonly JMethod toArray_mid15;
        public override java.lang.Object[] toArray() {
            JObjectArray ret = new JObjectArray(toArray_mid15.CallObject(this));
            return (java.lang.Object[])ret.Elements;
        }

        private static readonly JMethod toArray_mid16;
        public override java.lang.Object[] toArray(java.lang.Object[] arg0) {
            // The array is wrapped in an object[] so it travels as a single argument; passed bare,
            // array covariance would let it stand in for the params argument list and spread its
            // elements as separate arguments.
            JObjectArray ret = new JObjectArray(toArray_mid16.CallObject(this, new object[] { arg0 }));
            return (java.lang.Object[])ret.Elements;
        }

        private static readonly JMethod addAll_mid17;
        public override bool addAll(Collection arg0) {
            return addAll_mid17.CallBoolean(this, arg0);
        }

        private static readonly JMethod addAll_mid18;
        public override bool addAll(int arg0, Collection arg1) {
            // Inserts the collection's elements starting at the index and shifts the later
            // elements right.
            return addAll_mid18.CallBoolean(this, arg0, arg1);
        }

        private static readonly JMethod iterator_mid19;
        public override Iterator iterator() {
            return new IteratorJNIImpl((iterator_mid19.CallObject(this)));
        }

        private static readonly JMethod set_mid20;
        public override java.lang.Object set(int arg0, java.lang.Object arg1) {
            // Replaces the element at the index and returns the element it replaced.
            return new java.lang.Object((set_mid20.CallObject(this, arg0, arg1)));
        }

        private static readonly JMethod listIterator_mid21;
        public override ListIterator listIterator(int arg0) {
            // The iterator starts before the given index, so its first next() call returns the
            // element at that index.
            return new ListIteratorJNIImpl((listIterator_mid21.CallObject(this, arg0)));
        }

        private static readonly JMethod listIterator_mid22;
        public override ListIterator listIterator() {
            return new ListIteratorJNIImpl((listIterator_mid22.CallObject(this)));
        }

        private static readonly JMethod removeAll_mid23;
        public override bool removeAll(Collection arg0) {
            return removeAll_mid23.CallBoolean(this, arg0);
        }

        private static readonly JMethod retainAll_mid24;
        public override bool retainAll(Collection arg0) {
            // Keeps only the elements that the argument contains, and returns true only if the
            // list changed.
            return retainAll_mid24.CallBoolean(this, arg0);
        }
    }
}
