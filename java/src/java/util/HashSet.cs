using System;
using Caffeine;
using Caffeine.Jni;

#pragma warning disable 618

///<summary>Stub code generated from HashSet.class</summary>
namespace java.util
{
    ///<summary>This class implements the Set interface, backed by a hash table (actually a HashMap instance). It makes no guarantees as to the iteration order of the set; in particular, it does not guarantee that the order will remain constant over time. This class permits the null element. This class offers constant time performance for the basic operations (add, remove, contains and size), assuming the hash function disperses the elements properly among the buckets. Iterating over this set requires time proportional to the sum of the HashSet instance's size (the number of elements) plus the "capacity" of the backing HashMap instance (the number of buckets). Thus, it's very important not to set the initial capacity too high (or the load factor too low) if iteration performance is important. Note that this implementation is not synchronized. If multiple threads access a hash set concurrently, and at least one of the threads modifies the set, it must be synchronized externally. This is typically accomplished by synchronizing on some object that naturally encapsulates the set.</summary>
    public class HashSet : java.util.AbstractSet, Set, java.io.Serializable, java.lang.Cloneable
    {
        /// <summary>
        /// Constructor handles are fetched by descriptor, one for each Java overload.
        /// </summary>
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JConstructor ctor3;
        private static readonly JMethod clone_mid0;
        private static readonly JMethod add_mid1;
        private static readonly JMethod remove_mid2;
        private static readonly JMethod clear_mid3;
        private static readonly JMethod contains_mid4;
        private static readonly JMethod isEmpty_mid5;
        private static readonly JMethod size_mid6;
        private static readonly JMethod iterator_mid7;

#pragma warning disable 612

        static HashSet()
        {
            clazz = JClass.ForName("java/util/HashSet");
            // "(I)V" takes an initial capacity and "(IF)V" takes a capacity plus a float load
            // factor.
            ctor0 = clazz.GetConstructor("(I)V");
            ctor1 = clazz.GetConstructor("(IF)V");
            ctor2 = clazz.GetConstructor("(Ljava/util/Collection;)V");
            ctor3 = clazz.GetConstructor("()V");
            clone_mid0 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
            add_mid1 = clazz.GetMethod("add", "(Ljava/lang/Object;)Z");
            remove_mid2 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Z");
            clear_mid3 = clazz.GetMethod("clear", "()V");
            contains_mid4 = clazz.GetMethod("contains", "(Ljava/lang/Object;)Z");
            isEmpty_mid5 = clazz.GetMethod("isEmpty", "()Z");
            size_mid6 = clazz.GetMethod("size", "()I");
            iterator_mid7 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
        }

#pragma warning restore 612

        /// <summary>
        /// Negative or out-of-range values are checked by the Java constructor, not here.
        /// </summary>
        [JavaTypeInfo("(I)V")]
        public HashSet(int arg0) : base(ctor0, arg0) {}

        /// <summary>
        /// With arguments of 16 and 0.75f the Java set starts with 16 buckets and grows when it is
        /// three-quarters full.
        /// </summary>
        [JavaTypeInfo("(IF)V")]
        public HashSet(int arg0, float arg1) : base(ctor1, arg0, arg1) {}

        /// <summary>
        /// Copies the elements of the given collection into the new Java set.
        /// </summary>
        [JavaTypeInfo("(Ljava/util/Collection;)V")]
        public HashSet(Collection arg0) : base(ctor2, arg0) {}

        [JavaTypeInfo("()V")]
        public HashSet() : base(ctor3) {}

        /// <summary>
        /// Lets LinkedHashSet build its own Java class through this class's base chain.
        /// </summary>
        protected HashSet(JConstructor ctr, params object[] args) : base(ctr, args) {}

        public HashSet(JObject other) : base(other) {}

        public new static JClass JClass { get { return clazz; } }

        [JavaTypeInfo("()Ljava/lang/Object;")]
        public virtual java.lang.Object clone()
        {
            JObject _ret = clone_mid0.CallObject(this);
            // The clone comes back as a plain Object wrapper, so it must be rewrapped as a HashSet
            // to use set members.
            return new java.lang.Object(_ret);
        }

        [JavaTypeInfo("(Ljava/lang/Object;)Z")]
        public override bool add(java.lang.Object arg0)
        {
            // Returns false when the element was already present, leaving the set unchanged.
            return add_mid1.CallBoolean(this, arg0);
        }

        [JavaTypeInfo("(Ljava/lang/Object;)Z")]
        public override bool remove(java.lang.Object arg0)
        {
            return remove_mid2.CallBoolean(this, arg0);
        }

        [JavaTypeInfo("()V")]
        public override void clear()
        {
            clear_mid3.CallVoid(this);
        }

        [JavaTypeInfo("(Ljava/lang/Object;)Z")]
        public override bool contains(java.lang.Object arg0)
        {
            return contains_mid4.CallBoolean(this, arg0);
        }

        [JavaTypeInfo("()Z")]
        public override bool isEmpty()
        {
            return isEmpty_mid5.CallBoolean(this);
        }

        [JavaTypeInfo("()I")]
        public override int size()
        {
            return size_mid6.CallInt(this);
        }

        [JavaTypeInfo("()Ljava/util/Iterator;")]
        public override java.util.Iterator iterator()
        {
            JObject _ret = iterator_mid7.CallObject(this);
            // Wrapped in IteratorJNIImpl because Iterator is an interface and the returned object
            // has no concrete wrapper type.
            return (java.util.Iterator) new IteratorJNIImpl(_ret);
        }
    }
}
