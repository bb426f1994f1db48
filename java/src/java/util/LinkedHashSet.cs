using System;
using Caffeine;
using Caffeine.Jni;

#pragma warning disable 618

///<summary>Stub code generated from LinkedHashSet.class</summary>
namespace java.util
{
    ///<summary>Hash table and linked list implementation of the Set interface, with predictable iteration order. This implementation differs from HashSet in that it maintains a doubly-linked list running through all of its entries. This linked list defines the iteration ordering, which is the order in which elements were inserted into the set (insertion-order). Note that insertion order is not affected if an element is re-inserted into the set. (An element e is reinserted into a set s if s.add(e) is invoked when s.contains(e) would return true immediately prior to the invocation.) This implementation spares its clients from the unspecified, generally chaotic ordering provided by HashSet, without incurring the increased cost associated with TreeSet.</summary>
    public class LinkedHashSet : java.util.HashSet, Set, java.io.Serializable, java.lang.Cloneable
    {
        /// <summary>
        /// Only constructors are bound here; every method is inherited from the HashSet wrapper.
        /// </summary>
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JConstructor ctor3;

#pragma warning disable 612

        static LinkedHashSet()
        {
            clazz = JClass.ForName("java/util/LinkedHashSet");
            // The numbering of ctor0 to ctor3 does not follow HashSet's order, so check each
            // descriptor rather than assuming positions match.
            ctor0 = clazz.GetConstructor("(Ljava/util/Collection;)V");
            ctor1 = clazz.GetConstructor("()V");
            ctor2 = clazz.GetConstructor("(I)V");
            ctor3 = clazz.GetConstructor("(IF)V");
        }

#pragma warning restore 612

        [JavaTypeInfo("(Ljava/util/Collection;)V")]
        public LinkedHashSet(Collection arg0) : base(ctor0, arg0) {}

        [JavaTypeInfo("()V")]
        public LinkedHashSet() : base(ctor1) {}

        [JavaTypeInfo("(I)V")]
        public LinkedHashSet(int arg0) : base(ctor2, arg0) {}

        /// <summary>
        /// The capacity and load factor are passed straight to the Java constructor.
        /// </summary>
        [JavaTypeInfo("(IF)V")]
        public LinkedHashSet(int arg0, float arg1) : base(ctor3, arg0, arg1) {}

        protected LinkedHashSet(JConstructor ctr, params object[] args) : base(ctr, args) {}

        /// <summary>
        /// Wraps an existing Java LinkedHashSet without creating one.
        /// </summary>
        public LinkedHashSet(JObject other) : base(other) {}

        public new static JClass JClass { get { return clazz; } }
    }
}
