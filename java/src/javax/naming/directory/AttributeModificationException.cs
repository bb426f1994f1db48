namespace javax.naming.directory {

  using global::System;
  using global::Caffeine.Jni;
    /// <summary>This exception is thrown when preparing to modify an
    ///attribute using DirContext.modifyAttributes().
    ///It is thrown when preparation to modify the attribute fails.
    ///It records a list of modifications that have not been performed.
    ///The list might not be the same as that which was supplied as an
    ///argument to modifyAttributes().
    ///The first element in the list is the cause
    ///of the failure to perform that element of the list.
    ///The list length is always at least 1.
    ///<p>
    ///Synchronization and serialization issues that apply to NamingException
    ///apply directly here.

    ///
    /// @since 1.3
    /// </summary>

    public class AttributeModificationException : javax.naming.NamingException {
      /// <summary>
      /// Resolves the Java class, both constructors and the modification accessors once when this
      /// type is first used.
      /// </summary>
      static AttributeModificationException() {
        clazz = JClass.ForName("javax/naming/directory/AttributeModificationException");
        ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
        ctor1 = clazz.GetConstructor("()V");
        // The leading [ marks a Java array return, which is why the getter below goes through
        // JObjectArray.
        getUnexecutedModifications_mid0 = clazz.GetMethod("getUnexecutedModifications", "()[Ljavax/naming/directory/ModificationItem;");
        setUnexecutedModifications_mid1 = clazz.GetMethod("setUnexecutedModifications", "([Ljavax/naming/directory/ModificationItem;)V");
        toString_mid2 = clazz.GetMethod("toString", "()Ljava/lang/String;");
      }

      private static readonly JClass clazz;
      private static readonly JConstructor ctor0;
      private static readonly JConstructor ctor1;
      private static readonly JMethod getUnexecutedModifications_mid0;
      private static readonly JMethod setUnexecutedModifications_mid1;
      private static readonly JMethod toString_mid2;
      public static JClass JClass {
          get {
          return clazz;
        }
      }

    /// <summary>Constructs a new instance of AttributeModificationException.
     /// All fields are set to null.
     /// </summary>
    /// <param name="explanation"> Possibly null additional detail about this exception.
     ///         If null, this exception has no detail message. </param>
     ///
    /// @see java.lang.Throwable#getMessage
      public AttributeModificationException(java.lang.String arg0) : base(ctor0, arg0) {
      }

    /// <summary>Constructs a new instance of AttributeModificationException.
     /// All fields are set to null.
     /// </summary>
      public AttributeModificationException() : base(ctor1) {
      }


      /// <summary>Protected constructor for use by subclasses only.
       /// Call is forwarded to the JNI implementation peer
       /// </summary>
      protected AttributeModificationException(JConstructor ctr, params object[] args) : base(ctr, args) {}

      /// <summary>
      /// Wraps an existing Java exception object without creating a new one.
      /// </summary>
      public AttributeModificationException(JObject other) : base(other) {}
      
      public virtual javax.naming.directory.ModificationItem[] getUnexecutedModifications() {
          // The Java array is fetched as a raw object, then wrapped to read its elements.
          JObjectArray arr = new JObjectArray(getUnexecutedModifications_mid0.CallObject(this));
          // The cast goes through object because the element array type is not known statically.
          return (javax.naming.directory.ModificationItem[])(object)arr.Elements;
      }
      
      public virtual void setUnexecutedModifications(javax.naming.directory.ModificationItem[] arg0) {
          // The C# array is handed directly to the Java setter.
          setUnexecutedModifications_mid1.CallVoid(this, arg0);
      }

      public override java.lang.String toString() {
          return new java.lang.String(toString_mid2.CallObject(this));
      }
    }
}
