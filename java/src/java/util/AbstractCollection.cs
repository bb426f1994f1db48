using System;
using Caffeine;
using Caffeine.Jni;

#pragma warning disable 618

///<summary>Stub code generated from AbstractCollection.class</summary>
namespace java.util
{
    ///<summary>AbstractCollection contains the implementation of core Collection interface functionality. To implement an unmodifiable Collection, the programmer needs only to extend this class and provide implementations for the iterator and size methods. An iterator returned by the iterator method must implement hasNext and next. To implement a modifiable Collection, the programmer must additionally override this class's add method (which otherwise throws an UnsupportedOperationException), and the iterator returned by the iterator method must additionally implement its remove method. The programmer should generally provide a void (no argument) and Collection constructor, as per the recommendation in the Collection interface specification. The documentation for each non-abstract methods in this class describes its implementation in detail. Each of these methods may be overridden if the collection being implemented admits a more efficient implementation.</summary>
    public abstract class AbstractCollection : java.lang.Object, Collection, java.lang.Iterable
    {
        /// <summary>
        /// One handle to the Java class is shared by every instance; the static constructor fills
        /// it and all method handles once, before any member runs.
        /// </summary>
        private static readonly JClass clazz;
        private static readonly JMethod add_mid0;
        private static readonly JMethod remove_mid1;
        private static readonly JMethod clear_mid2;
        private static readonly JMethod contains_mid3;
        private static readonly JMethod isEmpty_mid4;
        private static readonly JMethod size_mid5;
        private static readonly JMethod toArray_mid6;
        private static readonly JMethod toArray_mid7;
        private static readonly JMethod addAll_mid8;
        private static readonly JMethod iterator_mid9;
        private static readonly JMethod containsAll_mid10;
        private static readonly JMethod removeAll_mid11;
        private static readonly JMethod retainAll_mid12;
        private static readonly JMethod toString_mid13;

#pragma warning disable 612

        static AbstractCollection()
        {
            // The lookup uses the slash-separated JNI class name, so a wrong name fails here,
            // during type initialization, rather than at the first call.
            clazz = JClass.ForName("java/util/AbstractCollection");
            // Each descriptor must match the Java signature exactly, since the lookup is by name
            // and descriptor; "Z" is boolean and "I" is int.
            add_mid0 = clazz.GetMethod("add", "(Ljava/lang/Object;)Z");
            remove_mid1 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Z");
            clear_mid2 = clazz.GetMethod("clear", "()V");
            contains_mid3 = clazz.GetMethod("contains", "(Ljava/lang/Object;)Z");
            isEmpty_mid4 = clazz.GetMethod("isEmpty", "()Z");
            size_mid5 = clazz.GetMethod("size", "()I");
            // Two toArray overloads share one Java name and differ only in descriptor, which is
            // why each keeps its own handle.
            toArray_mid6 = clazz.GetMethod("toArray", "([Ljava/lang/Object;)[Ljava/lang/Object;");
            toArray_mid7 = clazz.GetMethod("toArray", "()[Ljava/lang/Object;");
            addAll_mid8 = clazz.GetMethod("addAll", "(Ljava/util/Collection;)Z");
            iterator_mid9 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
            containsAll_mid10 = clazz.GetMethod("containsAll", "(Ljava/util/Collection;)Z");
            removeAll_mid11 = clazz.GetMethod("removeAll", "(Ljava/util/Collection;)Z");
            retainAll_mid12 = clazz.GetMethod("retainAll", "(Ljava/util/Collection;)Z");
            toString_mid13 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }

#pragma warning restore 612

        /// <summary>
        /// Subclasses pass the constructor handle of their own Java class together with its
        /// arguments, so the Java object is created as the concrete type.
        /// </summary>
        protected AbstractCollection(JConstructor ctr, params object[] args) : base(ctr, args) {}

        /// <summary>
        /// Wraps a Java object that already exists instead of creating a new one.
        /// </summary>
        public AbstractCollection(JObject other) : base(other) {}

        /// <summary>
        /// The new modifier hides the base property, so each wrapper reports its own Java class.
        /// </summary>
        public new static JClass JClass { get { return clazz; } }

        [JavaTypeInfo("(Ljava/lang/Object;)Z")]
        public virtual bool add(java.lang.Object arg0)
        {
            return add_mid0.CallBoolean(this, arg0);
        }

        [JavaTypeInfo("(Ljava/lang/Object;)Z")]
        public virtual bool remove(java.lang.Object arg0)
        {
            return remove_mid1.CallBoolean(this, arg0);
        }

        [JavaTypeInfo("()V")]
        public virtual void clear()
        {
            clear_mid2.CallVoid(this);
        }

        [JavaTypeInfo("(Ljava/lang/Object;)Z")]
        public virtual bool contains(java.lang.Object arg0)
        {
            return contains_mid3.CallBoolean(this, arg0);
        }

        [JavaTypeInfo("()Z")]
        public virtual bool isEmpty()
        {
            return isEmpty_mid4.CallBoolean(this);
        }

        /// <summary>
        /// Declared abstract to match the Java class; concrete wrappers must supply it by calling
        /// their own Java method.
        /// </summary>
        [JavaTypeInfo("()I")]
        public abstract int size();

        [JavaTypeInfo("([Ljava/lang/Object;)[Ljava/lang/Object;")]
        public virtual java.lang.Object[] toArray(java.lang.Object[] arg0)
        {
            // The Java array comes back as a raw reference and is wrapped before its elements are
            // read.
            JObject _ret = toArray_mid6.CallObject(this, new object[] { arg0 });
            // The double cast through object converts the element array to the wrapper array type.
            return (java.lang.Object[]) (object) new JObjectArray(_ret).Elements;
        }

        [JavaTypeInfo("()[Ljava/lang/Object;")]
        public virtual java.lang.Object[] toArray()
        {
            return (java.lang.Object[]) (object) new JObjectArray(toArray_mid7.CallObject(this)).Elements;
        }

        [JavaTypeInfo("(Ljava/util/Collection;)Z")]
        public virtual bool addAll(Collection arg0)
        {
            return addAll_mid8.CallBoolean(this, arg0);
        }

        /// <summary>
        /// Abstract for the same reason as size; HashSet answers it with its own handle.
        /// </summary>
        [JavaTypeInfo("()Ljava/util/Iterator;")]
        public abstract Iterator iterator();

        [JavaTypeInfo("(Ljava/util/Collection;)Z")]
        public virtual bool containsAll(Collection arg0)
        {
            return containsAll_mid10.CallBoolean(this, arg0);
        }

        [JavaTypeInfo("(Ljava/util/Collection;)Z")]
        public virtual bool removeAll(Collection arg0)
        {
            return removeAll_mid11.CallBoolean(this, arg0);
        }

        [JavaTypeInfo("(Ljava/util/Collection;)Z")]
        public virtual bool retainAll(Collection arg0)
        {
            return retainAll_mid12.CallBoolean(this, arg0);
        }

        [JavaTypeInfo("()Ljava/lang/String;")]
        public override java.lang.String toString()
        {
            JObject _ret = toString_mid13.CallObject(this);
            // The returned reference is wrapped as a new String on each call.
            return new global::java.lang.String(_ret);
        }
    }
}
