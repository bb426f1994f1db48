/*
 * Wraps the Java diagnostic collector so .NET code can create one, pass it wherever a
 * DiagnosticListener is expected, report diagnostics to it and read them back. The static
 * constructor resolves the no-argument constructor and both method handles, and report and
 * getDiagnostics forward to the Java object.
 */
namespace javax.tools {
    using System;
    using System.Collections.Generic;
    using Caffeine.Jni;

    public sealed class DiagnosticCollector : java.lang.Object, DiagnosticListener {
        private static readonly JClass clazz;
        /// <summary>Gets the JClass instance for the Java Class javax.tools.DiagnosticCollector.</summary>
        public static JClass JClass { get { return clazz; } }
 
        static DiagnosticCollector() {
            clazz = JClass.ForName("javax/tools/DiagnosticCollector");
            ctor0 = clazz.GetConstructor("()V");
            report_mid0 = clazz.GetMethod("report", "(Ljavax/tools/Diagnostic;)V");
            getDiagnostics_mid1 = clazz.GetMethod("getDiagnostics", "()Ljava/util/List;");
        }
        /// <summary>Construct a new DiagnosticCollector.</summary>
        public DiagnosticCollector() : base(ctor0) {}
        ///<summary>New instance constructors are implemented in subclasses.</summary>
        protected DiagnosticCollector(JConstructor ctr, params object[] args) : base(ctr, args) {}
        ///<summary>Provide the accessor for CIL proxy instances.</summary>
        public DiagnosticCollector(JObject other) : base(other) {}

        static private readonly JConstructor ctor0;

        private static readonly JMethod report_mid0;
        private static readonly JMethod getDiagnostics_mid1;

        public void report(Diagnostic arg0) {
            // The diagnostic is handed straight to Java, so it is stored on the Java side.
            report_mid0.CallVoid(this, arg0);
        }
        public java.util.List getDiagnostics() {
            // The returned Java list is wrapped in ListJNIImpl, so the caller receives a
            // java.util.List backed by the Java collection.
            java.util.ListJNIImpl __ret = new java.util.ListJNIImpl(getDiagnostics_mid1.CallObject(this));
            return __ret;
        }
    }
}
