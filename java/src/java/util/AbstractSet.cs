using System;
using Caffeine;
using Caffeine.Jni;

#pragma warning disable 618

///<summary>Stub code generated from AbstractSet.class</summary>
namespace java.util
{
    ///<summary>This class provides a skeletal implementation of the Set interface to minimize the effort required to implement this interface. The process of implementing a set by extending this class is identical to that of implementing a Collection by extending AbstractCollection, except that all of the methods and constructors in subclasses of this class must obey the additional constraints imposed by the Set interface (for instance, the add method must not permit addition of multiple instances of an object to a set). Note that this class does not override any of the implementations from the AbstractCollection class. It merely adds implementations for equals and hashCode.</summary>
    public abstract class AbstractSet : java.util.AbstractCollection, Set
    {
        /// <summary>
        /// Holds its own class handle, separate from the base class, so static initialization looks
        /// up java/util/AbstractSet.
        /// </summary>
        private static readonly JClass clazz;
        private static readonly JMethod equals_mid0;
        private static readonly JMethod hashCode_mid1;
        private static readonly JMethod removeAll_mid2;

#pragma warning disable 612

        static AbstractSet()
        {
            clazz = JClass.ForName("java/util/AbstractSet");
            equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid1 = clazz.GetMethod("hashCode", "()I");
            // The Java class overrides removeAll, so the call goes through this handle instead of
            // the AbstractCollection one.
            removeAll_mid2 = clazz.GetMethod("removeAll", "(Ljava/util/Collection;)Z");
        }

#pragma warning restore 612

        /// <summary>
        /// Passes the subclass constructor handle up the chain unchanged.
        /// </summary>
        protected AbstractSet(JConstructor ctr, params object[] args) : base(ctr, args) {}

        public AbstractSet(JObject other) : base(other) {}

        public new static JClass JClass { get { return clazz; } }

        [JavaTypeInfo("(Ljava/lang/Object;)Z")]
        public override bool equals(java.lang.Object arg0)
        {
            // Equality is decided on the Java side, comparing set contents.
            return equals_mid0.CallBoolean(this, arg0);
        }

        [JavaTypeInfo("()I")]
        public override int hashCode()
        {
            // The hash code comes from the Java object, so it stays in step with equals.
            return hashCode_mid1.CallInt(this);
        }

        [JavaTypeInfo("(Ljava/util/Collection;)Z")]
        public override bool removeAll(java.util.Collection arg0)
        {
            return removeAll_mid2.CallBoolean(this, arg0);
        }
    }
}
