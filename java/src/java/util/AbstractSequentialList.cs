/*
 * Wraps Java's AbstractSequentialList, whose positional operations walk the list through a list
 * iterator. The static constructor caches the Java method IDs. Each override forwards its index
 * and element through JNI and wraps object results as plain java.lang.Object. listIterator stays
 * abstract, so a concrete .NET subclass has to supply it.
 */
using java.lang;
using Caffeine.Jni;

namespace java.util 
{
    /// <summary>
    /// Suppresses the class-coupling maintainability warning for this type.
    /// </summary>
    [global::System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Maintainability", "CA1506")]
    public abstract class AbstractSequentialList : AbstractList    
    {
        static readonly JClass clazz;
        static readonly JMethod add_mid0;
        static readonly JMethod remove_mid1;
        static readonly JMethod get_mid2;
        static readonly JMethod addAll_mid3;
        static readonly JMethod iterator_mid4;
        static readonly JMethod set_mid5;
        static readonly JMethod listIterator_mid6;
        static AbstractSequentialList()
        {
            clazz = JClass.ForName("java/util/AbstractSequentialList");
            add_mid0 = clazz.GetMethod("add", "(ILjava/lang/Object;)V");
            remove_mid1 = clazz.GetMethod("remove", "(I)Ljava/lang/Object;");
            get_mid2 = clazz.GetMethod("get", "(I)Ljava/lang/Object;");
            addAll_mid3 = clazz.GetMethod("addAll", "(ILjava/util/Collection;)Z");
            iterator_mid4 = clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
            set_mid5 = clazz.GetMethod("set", "(ILjava/lang/Object;)Ljava/lang/Object;");
            listIterator_mid6 = clazz.GetMethod("listIterator", "(I)Ljava/util/ListIterator;");
        }
        /// <summary>
        /// Subclasses pass a constructor ID and its arguments to create the Java object; no public
        /// constructor here creates one.
        /// </summary>
        protected AbstractSequentialList(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        public AbstractSequentialList(JObject other) : base(other)
        {
        }
        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        public override void add(int arg0, java.lang.Object arg1)
        {
            add_mid0.CallVoid(this, arg0, arg1);
        }
        /// <summary>
        /// The removed element comes back as a plain java.lang.Object wrapper whatever its Java
        /// type; get and set do the same.
        /// </summary>
        public override java.lang.Object remove(int arg0)
        {
            AbstractSequentialList local = this;
            java.lang.Object retVal;
            retVal = new java.lang.Object(remove_mid1.CallObject(local, arg0));
            return retVal;
        }
        public override java.lang.Object get(int arg0)
        {
            AbstractSequentialList local = this;
            java.lang.Object retVal;
            retVal = new java.lang.Object(get_mid2.CallObject(local, arg0));
            return retVal;
        }
        /// <summary>
        /// Inserts the elements of arg1 starting at index arg0, and returns true if the list
        /// changed.
        /// </summary>
        public override bool addAll(int arg0, Collection arg1)
        {
            AbstractSequentialList local = this;
            bool retVal;
            retVal = addAll_mid3.CallBoolean(local, arg0, arg1);
            return retVal;
        }
        public override Iterator iterator()
        {
            IteratorJNIImpl retVal = new IteratorJNIImpl(iterator_mid4.CallObject(this));
            return retVal;
        }
        public override java.lang.Object set(int arg0, java.lang.Object arg1)
        {
            AbstractSequentialList local = this;
            java.lang.Object retVal;
            retVal = new java.lang.Object(set_mid5.CallObject(local, arg0, arg1));
            return retVal;
        }
        /// <summary>
        /// Declared abstract override, so every concrete subclass must provide its own
        /// listIterator.
        /// </summary>
        public abstract override ListIterator listIterator(int arg0);
    }
}
