/*
 * Wraps the Java javax.naming.directory.SearchControls class, letting C# code create, read and
 * change search settings held in a Java object. The static constructor resolves the class, two
 * constructors and twelve getter and setter method IDs, and fills in the three scope constants.
 * Getters call their ID on the wrapped object and return the primitive result directly, except the
 * attribute list, which is converted from a Java array. Setters box their single argument into an
 * object array and make a void call. The C# object holds no copy of any setting, so every read
 * goes to the current Java state.
 */
using System;

namespace javax.naming.directory {

    public class SearchControls : java.lang.Object, java.io.Serializable {
      private static readonly Caffeine.Jni.JClass     clazz;
      /// <summary>
      /// The three scope values are assigned literal numbers in the static constructor, not read
      /// from the Java class. They are static readonly rather than const, so they are not inlined
      /// into other assemblies.
      /// </summary>
      public    static readonly int               OBJECT_SCOPE;
      public    static readonly int               ONELEVEL_SCOPE;
      public    static readonly int               SUBTREE_SCOPE;
      private static readonly Caffeine.Jni.JConstructor ctor0;
      private static readonly Caffeine.Jni.JConstructor ctor1;
      private static readonly Caffeine.Jni.JMethod    getCountLimit_mid0;
      private static readonly Caffeine.Jni.JMethod    getDerefLinkFlag_mid1;
      private static readonly Caffeine.Jni.JMethod    getReturningAttributes_mid2;
      private static readonly Caffeine.Jni.JMethod    getReturningObjFlag_mid3;
      private static readonly Caffeine.Jni.JMethod    getSearchScope_mid4;
      private static readonly Caffeine.Jni.JMethod    getTimeLimit_mid5;
      private static readonly Caffeine.Jni.JMethod    setCountLimit_mid6;
      private static readonly Caffeine.Jni.JMethod    setDerefLinkFlag_mid7;
      private static readonly Caffeine.Jni.JMethod    setReturningAttributes_mid8;
      private static readonly Caffeine.Jni.JMethod    setReturningObjFlag_mid9;
      private static readonly Caffeine.Jni.JMethod    setSearchScope_mid10;
      private static readonly Caffeine.Jni.JMethod    setTimeLimit_mid11;

      static SearchControls()
      {
        clazz                               = Caffeine.Jni.JClass.ForName("javax/naming/directory/SearchControls");
        // Values 0, 1 and 2 are set here. The int returned by getSearchScope can be compared
        // against these fields.
        OBJECT_SCOPE                        = 0;
        ONELEVEL_SCOPE                      = 1;
        SUBTREE_SCOPE                       = 2;
        ctor0                               = clazz.GetConstructor("()V");
        ctor1                               = clazz.GetConstructor("(IJI[Ljava/lang/String;ZZ)V");
        getCountLimit_mid0                  = clazz.GetMethod("getCountLimit", "()J");
        getDerefLinkFlag_mid1               = clazz.GetMethod("getDerefLinkFlag", "()Z");
        getReturningAttributes_mid2         = clazz.GetMethod("getReturningAttributes", "()[Ljava/lang/String;");
        getReturningObjFlag_mid3            = clazz.GetMethod("getReturningObjFlag", "()Z");
        getSearchScope_mid4                 = clazz.GetMethod("getSearchScope", "()I");
        getTimeLimit_mid5                   = clazz.GetMethod("getTimeLimit", "()I");
        setCountLimit_mid6                  = clazz.GetMethod("setCountLimit", "(J)V");
        setDerefLinkFlag_mid7               = clazz.GetMethod("setDerefLinkFlag", "(Z)V");
        setReturningAttributes_mid8         = clazz.GetMethod("setReturningAttributes", "([Ljava/lang/String;)V");
        setReturningObjFlag_mid9            = clazz.GetMethod("setReturningObjFlag", "(Z)V");
        setSearchScope_mid10                = clazz.GetMethod("setSearchScope", "(I)V");
        setTimeLimit_mid11                  = clazz.GetMethod("setTimeLimit", "(I)V");
      }

      public SearchControls() : base(SearchControls.ctor0,
      new object[0]) {
      }

      /// <summary>
      /// Arguments are passed in declaration order and must keep the descriptor's order. For
      /// example, arg1 is a C# long because the second descriptor slot is J.
      /// </summary>
      public SearchControls(int arg0, long arg1, int arg2, java.lang.String[] arg3, bool arg4, bool arg5) : base(SearchControls.ctor1,
      arg0, arg1, arg2, arg3, arg4, arg5) {
      }

      protected SearchControls(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
      }

      public SearchControls(Caffeine.Jni.JObject other) : base(other) {
      }

      public static new Caffeine.Jni.JClass JClass {
        get {
          return clazz;
        }
      }

      /// <summary>
      /// The descriptor "()J" returns a Java long, which CallLong reads into a C# long.
      /// </summary>
      public virtual long getCountLimit() {
              var __r   = SearchControls.getCountLimit_mid0.CallLong(this);
              return __r;
      }

      public virtual bool getDerefLinkFlag() {
              var __r   = SearchControls.getDerefLinkFlag_mid1.CallBoolean(this);
              return __r;
      }

      /// <summary>
      /// The returned reference is wrapped as a JObjectArray, and its Elements are cast to
      /// java.lang.String[]. The cast throws InvalidCastException if Elements is not that array
      /// type.
      /// </summary>
      public virtual java.lang.String[] getReturningAttributes() {
              var __u   = new global::Caffeine.Jni.JObjectArray(SearchControls.getReturningAttributes_mid2.CallObject(this));
              var __t   = (java.lang.String[])__u.Elements;
              return __t;
      }

      public virtual bool getReturningObjFlag() {
              var __r   = SearchControls.getReturningObjFlag_mid3.CallBoolean(this);
              return __r;
      }

      public virtual int getSearchScope() {
              var __r   = SearchControls.getSearchScope_mid4.CallInt(this);
              return __r;
      }

      public virtual int getTimeLimit() {
              var __r   = SearchControls.getTimeLimit_mid5.CallInt(this);
              return __r;
      }

      /// <summary>
      /// The long is boxed into slot 0 to match the "(J)V" descriptor. An int argument is widened
      /// to long by the parameter before boxing.
      /// </summary>
      public virtual void setCountLimit(long arg0) {
              var __m   = SearchControls.setCountLimit_mid6;
              var __c   = this;
              var __a   = new object[1];
              __a[0]    = arg0;
              __m.CallVoid(__c, __a);
      }

      public virtual void setDerefLinkFlag(bool arg0) {
              var __m   = SearchControls.setDerefLinkFlag_mid7;
              var __c   = this;
              var __a   = new object[1];
              __a[0]    = arg0;
              __m.CallVoid(__c, __a);
      }

      /// <summary>
      /// The whole array goes into slot 0 as a single element, so the object array has length 1
      /// whatever the number of attributes.
      /// </summary>
      public virtual void setReturningAttributes(java.lang.String[] arg0) {
              var __m   = SearchControls.setReturningAttributes_mid8;
              var __c   = this;
              var __a   = new object[1];
              __a[0]    = arg0;
              __m.CallVoid(__c, __a);
      }

      public virtual void setReturningObjFlag(bool arg0) {
              var __m   = SearchControls.setReturningObjFlag_mid9;
              var __c   = this;
              var __a   = new object[1];
              __a[0]    = arg0;
              __m.CallVoid(__c, __a);
      }

      /// <summary>
      /// Pass OBJECT_SCOPE, ONELEVEL_SCOPE or SUBTREE_SCOPE here. The value is boxed and handed to
      /// Java with no check on the C# side.
      /// </summary>
      public virtual void setSearchScope(int arg0) {
              var __m   = SearchControls.setSearchScope_mid10;
              var __c   = this;
              var __a   = new object[1];
              __a[0]    = arg0;
              __m.CallVoid(__c, __a);
      }

      /// <summary>
      /// The time limit is boxed as an int, matching the "(I)V" descriptor.
      /// </summary>
      public virtual void setTimeLimit(int arg0) {
              var __m   = SearchControls.setTimeLimit_mid11;
              var __c   = this;
              var __a   = new object[1];
              __a[0]    = arg0;
              __m.CallVoid(__c, __a);
      }

    }
}
