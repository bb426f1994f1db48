/*
 * Wraps a Java name made of ordered string components, parsed by the constructor from a string
 * using a Properties set of syntax rules. Every method forwards to the Java object through a
 * method handle resolved once from its descriptor. Results come back as ints, booleans, or
 * references wrapped in new C# objects, and every Name result is wrapped as NameJNIImpl. The C#
 * object keeps no state of its own, so components, ordering and equality all live on the Java
 * side.
 */
using Caffeine.Jni;

namespace javax.naming
{
    /// <remarks>
    /// Provides CompoundName object
    /// </remarks>

    public class CompoundName : java.lang.Object, javax.naming.Name, java.lang.Cloneable, java.io.Serializable, java.lang.Comparable
    {
        private static readonly JClass clazz = JClass.ForName("javax/naming/CompoundName");
        private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/util/Properties;)V");
        private static readonly JMethod add_mid0 = clazz.GetMethod("add", "(ILjava/lang/String;)Ljavax/naming/Name;");
        private static readonly JMethod add_mid1 = clazz.GetMethod("add", "(Ljava/lang/String;)Ljavax/naming/Name;");
        private static readonly JMethod remove_mid2 = clazz.GetMethod("remove", "(I)Ljava/lang/Object;");
        private static readonly JMethod get_mid3 = clazz.GetMethod("get", "(I)Ljava/lang/String;");
        private static readonly JMethod clone_mid4 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
        private static readonly JMethod compareTo_mid5 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
        private static readonly JMethod endsWith_mid6 = clazz.GetMethod("endsWith", "(Ljavax/naming/Name;)Z");
        private static readonly JMethod isEmpty_mid7 = clazz.GetMethod("isEmpty", "()Z");
        private static readonly JMethod size_mid8 = clazz.GetMethod("size", "()I");
        private static readonly JMethod startsWith_mid9 = clazz.GetMethod("startsWith", "(Ljavax/naming/Name;)Z");
        private static readonly JMethod addAll_mid10 = clazz.GetMethod("addAll", "(Ljavax/naming/Name;)Ljavax/naming/Name;");
        private static readonly JMethod addAll_mid11 = clazz.GetMethod("addAll", "(ILjavax/naming/Name;)Ljavax/naming/Name;");
        private static readonly JMethod getPrefix_mid12 = clazz.GetMethod("getPrefix", "(I)Ljavax/naming/Name;");
        private static readonly JMethod getAll_mid13 = clazz.GetMethod("getAll", "()Ljava/util/Enumeration;");
        private static readonly JMethod getSuffix_mid14 = clazz.GetMethod("getSuffix", "(I)Ljavax/naming/Name;");
        private static readonly JMethod equals_mid15 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
        private static readonly JMethod toString_mid16 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        private static readonly JMethod hashCode_mid17 = clazz.GetMethod("hashCode", "()I");
        public CompoundName(global::java.lang.String arg0, global::java.util.Properties arg1) : base(ctor0, arg0, arg1) { }
        protected CompoundName(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public CompoundName(JObject other) : base(other) { }
        public static JClass JClass { get { return clazz; } }
        /// <summary>
        /// Positions run from 0 to size(). For example, on a name with 3 components, position 3
        /// appends and position 0 prepends.
        /// </summary>
        public virtual global::javax.naming.Name add(int arg0, global::java.lang.String arg1)
        {
            return new global::javax.naming.NameJNIImpl(add_mid0.CallObject(this, arg0, arg1));
        }
        public virtual global::javax.naming.Name add(global::java.lang.String arg0)
        {
            return new global::javax.naming.NameJNIImpl(add_mid1.CallObject(this, arg0));
        }
        /// <summary>
        /// remove takes a component index and returns the removed component as a plain Object
        /// wrapper, not a String.
        /// </summary>
        public virtual global::java.lang.Object remove(int arg0)
        {
            return new global::java.lang.Object(remove_mid2.CallObject(this, arg0));
        }
        public virtual global::java.lang.String get(int arg0)
        {
            return new global::java.lang.String(get_mid3.CallObject(this, arg0));
        }
        public virtual global::java.lang.Object clone()
        {
            return new global::java.lang.Object(clone_mid4.CallObject(this));
        }
        /// <summary>
        /// Follows Java's Comparable contract: the result is negative, zero or positive as this
        /// name sorts before, equal to or after arg0.
        /// </summary>
        public virtual int compareTo(global::java.lang.Object arg0)
        {
            return compareTo_mid5.CallInt(this, arg0);
        }
        public virtual bool endsWith(global::javax.naming.Name arg0)
        {
            return endsWith_mid6.CallBoolean(this, arg0);
        }
        public virtual bool isEmpty()
        {
            return isEmpty_mid7.CallBoolean(this);
        }
        public virtual int size()
        {
            return size_mid8.CallInt(this);
        }
        public virtual bool startsWith(global::javax.naming.Name arg0)
        {
            return startsWith_mid9.CallBoolean(this, arg0);
        }
        public virtual global::javax.naming.Name addAll(global::javax.naming.Name arg0)
        {
            return new global::javax.naming.NameJNIImpl(addAll_mid10.CallObject(this, arg0));
        }
        public virtual global::javax.naming.Name addAll(int arg0, global::javax.naming.Name arg1)
        {
            return new global::javax.naming.NameJNIImpl(addAll_mid11.CallObject(this, arg0, arg1));
        }
        /// <summary>
        /// getPrefix(n) yields components 0 through n-1, and getSuffix(n) yields the components
        /// from n on. On a name with components a, b, c, getPrefix(1) holds a and getSuffix(1)
        /// holds b and c.
        /// </summary>
        public virtual global::javax.naming.Name getPrefix(int arg0)
        {
            return new global::javax.naming.NameJNIImpl(getPrefix_mid12.CallObject(this, arg0));
        }
        /// <summary>
        /// The components come back as a Java Enumeration, wrapped in EnumerationJNIImpl.
        /// </summary>
        public virtual global::java.util.Enumeration getAll()
        {
            return new global::java.util.EnumerationJNIImpl(getAll_mid13.CallObject(this));
        }
        public virtual global::javax.naming.Name getSuffix(int arg0)
        {
            return new global::javax.naming.NameJNIImpl(getSuffix_mid14.CallObject(this, arg0));
        }
        /// <summary>
        /// equals, toString and hashCode override the base wrapper's versions, so these answers
        /// come from the Java CompoundName methods. Keep equals and hashCode paired so that equal
        /// names hash alike.
        /// </summary>
        public override bool equals(global::java.lang.Object arg0)
        {
            return equals_mid15.CallBoolean(this, arg0);
        }
        public override global::java.lang.String toString()
        {
            return new global::java.lang.String(toString_mid16.CallObject(this));
        }
        public override int hashCode()
        {
            return hashCode_mid17.CallInt(this);
        }
    }
}
