namespace javax.naming {

  using global::System;
  using global::Caffeine.Jni;
    /// <summary>Represents a directory object reference.</summary>
    ///
    /// <remarks>
    /// <para> A reference is information about an object that is
    /// not directly accessible. For example, to access some communication
    /// media you use an object factory to create the link to this object.
    /// The Reference class represents this configuration information.
    /// Reference consists of an ordered list of
    /// addresses and information about the object factory.
    /// Each address
    /// is a RefAddr representing a communications end-point.
    /// RefAddr has
    /// two subclasses: StringRefAddr and BinaryRefAddr.
    /// StringRefAddr has a String as the communications end-point and
    /// BinaryRefAddr contains the communications end-point as
    /// a byte array. These subclasses are in support of our expectation that
    /// the most common communications media will be textual, such as URLs.
    /// </para>
    /// <para> JNDI treats References that have special meaning as follows:
    /// <ul>
    /// <li> When used to attach to the naming system
    /// (<tt>InitialContext.bind() / DirContext.bind()</tt>),
    /// a Reference is interpreted as something
    /// that refers to another object.
    /// When you lookup a Reference in the naming system, the system
    /// creates the object that the Reference refers to.
    /// See NamingManager.getObjectInstance() for details.</li>
    /// <li> Serialized references obtained from an LDAP directory are interpreted as
    /// ReferralExceptions. When trying to resolve a name, the service provider will
    /// throw a ReferralException upon encountering these references.
    /// See LdapCtx.processReturnCode() for details.</li>
    /// </ul>
    /// </para>
    /// <para> See the class description for NamingManager for details of how
    /// references are used in object factories.
    /// </para>
    /// </remarks>

    public class Reference : java.lang.Object, java.lang.Cloneable, java.io.Serializable {
      /// <summary>
      /// Static constructor resolves the Java class and every constructor and method handle once
      /// per AppDomain, before any instance exists. If a descriptor string does not match a member
      /// of the loaded Java class, the lookup fails here and the type cannot be used at all.
      /// </summary>
      static Reference() {
        clazz = JClass.ForName("javax/naming/Reference");
        // Descriptor strings must match the Java parameter order exactly: class name, RefAddr,
        // factory class name, factory location. Swapping the two trailing strings in the C#
        // constructor would silently pass them to the wrong Java parameters.
        ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljavax/naming/RefAddr;Ljava/lang/String;Ljava/lang/String;)V");
        ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
        ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljavax/naming/RefAddr;)V");
        ctor3 = clazz.GetConstructor("(Ljava/lang/String;)V");
        add_mid0 = clazz.GetMethod("add", "(Ljavax/naming/RefAddr;)V");
        add_mid1 = clazz.GetMethod("add", "(ILjavax/naming/RefAddr;)V");
        remove_mid2 = clazz.GetMethod("remove", "(I)Ljava/lang/Object;");
        get_mid3 = clazz.GetMethod("get", "(I)Ljavax/naming/RefAddr;");
        get_mid4 = clazz.GetMethod("get", "(Ljava/lang/String;)Ljavax/naming/RefAddr;");
        clone_mid5 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
        clear_mid6 = clazz.GetMethod("clear", "()V");
        size_mid7 = clazz.GetMethod("size", "()I");
        getClassName_mid8 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
        getAll_mid9 = clazz.GetMethod("getAll", "()Ljava/util/Enumeration;");
        getFactoryClassName_mid10 = clazz.GetMethod("getFactoryClassName", "()Ljava/lang/String;");
        getFactoryClassLocation_mid11 = clazz.GetMethod("getFactoryClassLocation", "()Ljava/lang/String;");
        equals_mid12 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
        toString_mid13 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        hashCode_mid14 = clazz.GetMethod("hashCode", "()I");
      }

      /// <summary>
      /// Cached handles are shared by all instances; they stay valid only while the class they came
      /// from stays loaded in the JVM.
      /// </summary>
      private static readonly JClass clazz;
      private static readonly JConstructor ctor0;
      private static readonly JConstructor ctor1;
      private static readonly JConstructor ctor2;
      private static readonly JConstructor ctor3;
      private static readonly JMethod add_mid0;
      private static readonly JMethod add_mid1;
      private static readonly JMethod remove_mid2;
      private static readonly JMethod get_mid3;
      private static readonly JMethod get_mid4;
      private static readonly JMethod clone_mid5;
      private static readonly JMethod clear_mid6;
      private static readonly JMethod size_mid7;
      private static readonly JMethod getClassName_mid8;
      private static readonly JMethod getAll_mid9;
      private static readonly JMethod getFactoryClassName_mid10;
      private static readonly JMethod getFactoryClassLocation_mid11;
      private static readonly JMethod equals_mid12;
      private static readonly JMethod toString_mid13;
      private static readonly JMethod hashCode_mid14;
      /// <summary>
      /// Exposes the resolved Java class so other wrappers can check types or build arrays without
      /// a second lookup.
      /// </summary>
      public static JClass JClass {
          get {
          return clazz;
        }
      }

    /// <summary>Constructs a new reference for an object with class name
     /// 'className' and with the address 'addr'.
     /// factoryClassName and factoryClassLocation are the class name
     /// and location of the factory to be used to create the object
     /// that the Reference represents.
     /// </summary>
    /// <param name="className"> The non-null class name of the object to which this </param>
     ///         reference refers.
     /// </param>
    /// <param name="addr"> The possibly null address of the object. </param>
     /// </param>
    /// <param name="factoryClassName"> The possibly null class name of the
     ///         factory for creating the object to which this reference refers. </param>
     /// </param>
    /// <param name="factoryClassLocation"> The possibly null URL-formated string for
     ///         the codebase of the factory object. </param>
     ///
     /// @see RefAddr
      public Reference(java.lang.String arg0, javax.naming.RefAddr arg1, java.lang.String arg2, java.lang.String arg3) : base(ctor0, arg0, arg1, arg2, arg3) {
      }

    /// <summary>Constructs a new reference for an object with class name
     /// 'className'.
     /// factoryClassName and factoryClassLocation are the class name
     /// and location of the factory to be used to create the object
     /// that the Reference represents.
     /// The Reference's address list will be empty.
     /// </summary>
    /// <param name="className"> The non-null class name of the object to which this </param>
     ///         reference refers.
     /// </param>
    /// <param name="factoryClassName"> The possibly null class name of the
     ///         factory for creating the object to which this reference refers. </param>
     /// </param>
    /// <param name="factoryClassLocation"> The possibly null URL-formated string for
     ///         the codebase of the factory object </param>
     ///
     /// @see #add
     /// @see RefAddr
      public Reference(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) : base(ctor1, arg0, arg1, arg2) {
      }

    /// <summary>Constructs a new reference for an object with class name
     /// 'className' and with the address 'addr'.
     /// The default factory will be used.
     /// (The factoryClassName and factoryClassLocation are set to null.)
     /// </summary>
    /// <param name="className"> The non-null class name of the object to which this </param>
     ///         reference refers.
     /// </param>
    /// <param name="addr"> The possibly null address for the object </param>
     /// </param>
     ///
     /// @see RefAddr
      public Reference(java.lang.String arg0, javax.naming.RefAddr arg1) : base(ctor2, arg0, arg1) {
      }

    /// <summary>Constructs a new reference for an object with class name
     /// 'className'.
     /// The default factory will be used.
     /// (The factoryClassName and factoryClassLocation are set to null.)
     /// The Reference's address list will be empty.
     /// </summary>
    /// <param name="className"> The non-null class name of the object to which this </param>
     ///         reference refers.
     ///
     /// @see #add
     /// @see RefAddr
      public Reference(java.lang.String arg0) : base(ctor3, arg0) {
      }


      /// <summary>Protected constructor for use by subclasses only.
       /// Call is forwarded to the JNI implementation peer
       /// </summary>
      protected Reference(JConstructor ctr, params object[] args) : base(ctr, args) {}

      /// <summary>
      /// Wraps an existing Java reference without calling any Java constructor; the peer is
      /// expected to be a javax.naming.Reference, since every method below calls Reference methods
      /// on it.
      /// </summary>
      public Reference(JObject other) : base(other) {}
      
      /// <summary>
      /// Appends to the end of the address list; the list is ordered, so order of calls decides
      /// position.
      /// </summary>
      public virtual void add(javax.naming.RefAddr arg0) {
          add_mid0.CallVoid(this, arg0);
      }
      
      /// <summary>
      /// Inserts at the given index, shifting later addresses up; the index range is checked on the
      /// Java side.
      /// </summary>
      public virtual void add(int arg0, javax.naming.RefAddr arg1) {
          add_mid1.CallVoid(this, arg0, arg1);
      }
      
      /// <summary>
      /// The removed RefAddr comes back typed only as java.lang.Object, because the Java descriptor
      /// returns Object.
      /// </summary>
      public virtual java.lang.Object remove(int arg0) {
          return new java.lang.Object(remove_mid2.CallObject(this, arg0));
      }
      
      /// <summary>
      /// The result is always wrapped in RefAddrJNIImpl, even when the Java side returns a
      /// StringRefAddr or BinaryRefAddr subclass.
      /// </summary>
      public virtual javax.naming.RefAddr get(int arg0) {
          return new javax.naming.RefAddrJNIImpl(get_mid3.CallObject(this, arg0));
      }
      
      /// <summary>
      /// Looks up an address by its type string and wraps the result in RefAddrJNIImpl whatever the
      /// Java call returns, including when no address matches.
      /// </summary>
      public virtual javax.naming.RefAddr get(java.lang.String arg0) {
          return new javax.naming.RefAddrJNIImpl(get_mid4.CallObject(this, arg0));
      }
      
      /// <summary>
      /// The copy is made on the Java side and comes back as a plain java.lang.Object wrapper, not
      /// as a Reference; the caller must rewrap it to reach Reference methods.
      /// </summary>
      public virtual java.lang.Object clone() {
          return new java.lang.Object(clone_mid5.CallObject(this));
      }
      
      public virtual void clear() {
          clear_mid6.CallVoid(this);
      }
      
      public virtual int size() {
          return size_mid7.CallInt(this);
      }
      
      /// <summary>
      /// The Java result is always wrapped in a new java.lang.String wrapper.
      /// </summary>
      public virtual java.lang.String getClassName() {
          return new java.lang.String(getClassName_mid8.CallObject(this));
      }
      
      public virtual java.util.Enumeration getAll() {
          return new java.util.EnumerationJNIImpl(getAll_mid9.CallObject(this));
      }
      
      /// <summary>
      /// The factory name and location may have been set to null by the constructors, but the Java
      /// result is still always wrapped in a java.lang.String.
      /// </summary>
      public virtual java.lang.String getFactoryClassName() {
          return new java.lang.String(getFactoryClassName_mid10.CallObject(this));
      }
      
      public virtual java.lang.String getFactoryClassLocation() {
          return new java.lang.String(getFactoryClassLocation_mid11.CallObject(this));
      }
      
      /// <summary>
      /// Equality and hashing run in Java, so two distinct C# wrappers around equal Java references
      /// compare equal through these methods.
      /// </summary>
      public override bool equals(java.lang.Object arg0) {
          return equals_mid12.CallBoolean(this, arg0);
      }
      
      public override java.lang.String toString() {
          return new java.lang.String(toString_mid13.CallObject(this));
      }
      
      public override int hashCode() {
          return hashCode_mid14.CallInt(this);
      }
    }
}
