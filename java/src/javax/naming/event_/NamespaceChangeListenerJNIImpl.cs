/*
 * Forwards naming events from C# to a Java object implementing
 * javax.naming.event.NamespaceChangeListener. The static constructor resolves that interface and
 * its four callback method IDs. Each C# method boxes its event into a one-element array and makes
 * a void call on the wrapped listener. The C# namespace is event_ because event is a C# keyword,
 * while the Java class name keeps the "javax/naming/event/" path.
 */
using System;
using javax.naming.directory;

namespace javax.naming.event_ {

    public sealed class NamespaceChangeListenerJNIImpl : java.lang.Object, NamespaceChangeListener {
      private static readonly Caffeine.Jni.JClass     clazz;
      private static readonly Caffeine.Jni.JMethod    objectAdded_mid0;
      private static readonly Caffeine.Jni.JMethod    objectRemoved_mid1;
      private static readonly Caffeine.Jni.JMethod    objectRenamed_mid2;
      private static readonly Caffeine.Jni.JMethod    namingExceptionThrown_mid3;

      static NamespaceChangeListenerJNIImpl()
      {
        // A throw here or in the GetMethod calls fails the type initializer, and every later use
        // of the class raises TypeInitializationException.
        clazz                               = Caffeine.Jni.JClass.ForName("javax/naming/event/NamespaceChangeListener");
        objectAdded_mid0                    = clazz.GetMethod("objectAdded", "(Ljavax/naming/event/NamingEvent;)V");
        objectRemoved_mid1                  = clazz.GetMethod("objectRemoved", "(Ljavax/naming/event/NamingEvent;)V");
        objectRenamed_mid2                  = clazz.GetMethod("objectRenamed", "(Ljavax/naming/event/NamingEvent;)V");
        namingExceptionThrown_mid3          = clazz.GetMethod("namingExceptionThrown", "(Ljavax/naming/event/NamingExceptionEvent;)V");
      }

      /// <summary>
      /// Wraps an existing Java listener reference; no Java object is created.
      /// </summary>
      public NamespaceChangeListenerJNIImpl(Caffeine.Jni.JObject other) : base(other) {
      }

      public static new Caffeine.Jni.JClass JClass {
        get {
          return clazz;
        }
      }

      /// <summary>
      /// The event goes alone into slot 0. The Java callback returns nothing, so CallVoid is used.
      /// </summary>
      public void objectAdded(javax.naming.event_.NamingEvent arg0) {
              var __m   = NamespaceChangeListenerJNIImpl.objectAdded_mid0;
              var __c   = this;
              var __a   = new object[1];
              __a[0]    = arg0;
              __m.CallVoid(__c, __a);
      }

      public void objectRemoved(javax.naming.event_.NamingEvent arg0) {
              var __m   = NamespaceChangeListenerJNIImpl.objectRemoved_mid1;
              var __c   = this;
              var __a   = new object[1];
              __a[0]    = arg0;
              __m.CallVoid(__c, __a);
      }

      public void objectRenamed(javax.naming.event_.NamingEvent arg0) {
              var __m   = NamespaceChangeListenerJNIImpl.objectRenamed_mid2;
              var __c   = this;
              var __a   = new object[1];
              __a[0]    = arg0;
              __m.CallVoid(__c, __a);
      }

      /// <summary>
      /// Unlike the three object callbacks, this one takes a NamingExceptionEvent, matching its
      /// "(Ljavax/naming/event/NamingExceptionEvent;)V" descriptor.
      /// </summary>
      public void namingExceptionThrown(javax.naming.event_.NamingExceptionEvent arg0) {
              var __m   = NamespaceChangeListenerJNIImpl.namingExceptionThrown_mid3;
              var __c   = this;
              var __a   = new object[1];
              __a[0]    = arg0;
              __m.CallVoid(__c, __a);
      }

    }
}
