/*
 * Exposes Java platform classes to C# code as wrapper types that forward each call through JNI
 * handles. Each wrapper resolves its Java class, and the method or constructor IDs it needs, once
 * in a static constructor. The lookups use JNI internal names and type descriptors, and the
 * results sit in private static readonly fields shared by all instances. Instance methods pass the
 * wrapper itself as the receiver, and static Java methods pass a null receiver. Object results
 * come back as raw references and are wrapped again in a fresh C# wrapper, using a JNIImpl class
 * for types such as Process, Map, List and Redirect.
 */
namespace java.lang {
    /// <summary>
    /// Wraps java/lang/ProcessBuilder; each field below holds the ID of one Java overload, so every
    /// C# overload maps to exactly one descriptor.
    /// </summary>
    public sealed class ProcessBuilder : global::java.lang.Object {
        /// <summary>
        /// Class handle returned by the JClass property; every constructor and method ID below is
        /// looked up on it.
        /// </summary>
        private static readonly global::Caffeine.Jni.JClass clazz;
        private static readonly global::Caffeine.Jni.JConstructor ctor0;
        private static readonly global::Caffeine.Jni.JConstructor ctor1;
        /// <summary>
        /// The numeric suffix only tells IDs apart. For example, the three redirectError fields
        /// bind the File setter, the getter and the Redirect setter. The descriptor passed in the
        /// static constructor, not the suffix or field name, picks which Java overload is called.
        /// </summary>
        private static readonly global::Caffeine.Jni.JMethod start_mid0;
        private static readonly global::Caffeine.Jni.JMethod directory_mid1;
        private static readonly global::Caffeine.Jni.JMethod directory_mid2;
        private static readonly global::Caffeine.Jni.JMethod environment_mid3;
        private static readonly global::Caffeine.Jni.JMethod command_mid4;
        private static readonly global::Caffeine.Jni.JMethod command_mid5;
        private static readonly global::Caffeine.Jni.JMethod command_mid6;
        private static readonly global::Caffeine.Jni.JMethod inheritIO_mid7;
        private static readonly global::Caffeine.Jni.JMethod redirectError_mid8;
        private static readonly global::Caffeine.Jni.JMethod redirectError_mid9;
        private static readonly global::Caffeine.Jni.JMethod redirectError_mid10;
        private static readonly global::Caffeine.Jni.JMethod redirectErrorStream_mid11;
        private static readonly global::Caffeine.Jni.JMethod redirectErrorStream_mid12;
        private static readonly global::Caffeine.Jni.JMethod redirectInput_mid13;
        private static readonly global::Caffeine.Jni.JMethod redirectInput_mid14;
        private static readonly global::Caffeine.Jni.JMethod redirectInput_mid15;
        private static readonly global::Caffeine.Jni.JMethod redirectOutput_mid16;
        private static readonly global::Caffeine.Jni.JMethod redirectOutput_mid17;
        private static readonly global::Caffeine.Jni.JMethod redirectOutput_mid18;
        
        /// <summary>
        /// Runs once, before the first use of the type, so the lookups are paid once per process.
        /// If any lookup throws, the runtime raises TypeInitializationException here and on every
        /// later use of ProcessBuilder, because a failed type initializer is not run again.
        /// </summary>
        static ProcessBuilder() {
            clazz = global::Caffeine.Jni.JClass.ForName(@"java/lang/ProcessBuilder");
            // Descriptors follow the JNI format: argument types in parentheses, then the return
            // type, with V for void. So (Ljava/util/List;)V is a constructor taking one List.
            ctor0 = clazz.GetConstructor(@"(Ljava/util/List;)V");
            ctor1 = clazz.GetConstructor(@"([Ljava/lang/String;)V");
            start_mid0 = clazz.GetMethod(@"start", @"()Ljava/lang/Process;");
            directory_mid1 = clazz.GetMethod(@"directory", @"()Ljava/io/File;");
            directory_mid2 = clazz.GetMethod(@"directory", @"(Ljava/io/File;)Ljava/lang/ProcessBuilder;");
            environment_mid3 = clazz.GetMethod(@"environment", @"()Ljava/util/Map;");
            command_mid4 = clazz.GetMethod(@"command", @"(Ljava/util/List;)Ljava/lang/ProcessBuilder;");
            command_mid5 = clazz.GetMethod(@"command", @"()Ljava/util/List;");
            // [Ljava/lang/String; is a String array, which is how the Java varargs overload of
            // command appears to JNI.
            command_mid6 = clazz.GetMethod(@"command", @"([Ljava/lang/String;)Ljava/lang/ProcessBuilder;");
            inheritIO_mid7 = clazz.GetMethod(@"inheritIO", @"()Ljava/lang/ProcessBuilder;");
            redirectError_mid8 = clazz.GetMethod(@"redirectError", @"(Ljava/io/File;)Ljava/lang/ProcessBuilder;");
            // The $ joins a nested class to its outer class in the binary name, so
            // ProcessBuilder$Redirect is the nested Redirect type wrapped further down.
            redirectError_mid9 = clazz.GetMethod(@"redirectError", @"()Ljava/lang/ProcessBuilder$Redirect;");
            redirectError_mid10 = clazz.GetMethod(@"redirectError", @"(Ljava/lang/ProcessBuilder$Redirect;)Ljava/lang/ProcessBuilder;");
            // ()Z takes nothing and returns boolean, matching CallBoolean in
            // redirectErrorStream(); the (Z) overload on the next line returns the builder
            // instead.
            redirectErrorStream_mid11 = clazz.GetMethod(@"redirectErrorStream", @"()Z");
            redirectErrorStream_mid12 = clazz.GetMethod(@"redirectErrorStream", @"(Z)Ljava/lang/ProcessBuilder;");
            redirectInput_mid13 = clazz.GetMethod(@"redirectInput", @"(Ljava/io/File;)Ljava/lang/ProcessBuilder;");
            redirectInput_mid14 = clazz.GetMethod(@"redirectInput", @"()Ljava/lang/ProcessBuilder$Redirect;");
            redirectInput_mid15 = clazz.GetMethod(@"redirectInput", @"(Ljava/lang/ProcessBuilder$Redirect;)Ljava/lang/ProcessBuilder;");
            redirectOutput_mid16 = clazz.GetMethod(@"redirectOutput", @"(Ljava/io/File;)Ljava/lang/ProcessBuilder;");
            redirectOutput_mid17 = clazz.GetMethod(@"redirectOutput", @"(Ljava/lang/ProcessBuilder$Redirect;)Ljava/lang/ProcessBuilder;");
            redirectOutput_mid18 = clazz.GetMethod(@"redirectOutput", @"()Ljava/lang/ProcessBuilder$Redirect;");
        }
        
        /// <summary>
        /// Creates a new Java ProcessBuilder from a Java List; the list goes in a one-element
        /// argument array, so it arrives as the single constructor argument.
        /// </summary>
        public ProcessBuilder(global::java.util.List arg0) : 
                base(ctor0, new object[] {
                        arg0}) {
        }
        
        /// <summary>
        /// Binds the String array constructor; the cast reinterprets the C# array as the argument
        /// array handed to the base constructor.
        /// </summary>
        public ProcessBuilder(global::java.lang.String[] arg0) : 
                base(ctor1, ((object[]) arg0)) {
        }
        
        /// <summary>
        /// Creates the Java object from a constructor ID and its arguments; as the class is sealed,
        /// only code inside the class can reach this constructor.
        /// </summary>
        protected ProcessBuilder(global::Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        /// <summary>
        /// Wraps a Java reference that already exists instead of creating a new Java object; the
        /// chaining methods below use it to wrap what Java returns.
        /// </summary>
        public ProcessBuilder(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        /// <summary>
        /// Exposes the shared class handle so other code can use the Java class without looking it
        /// up again.
        /// </summary>
        public static global::Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        /// <summary>
        /// Starts the process described by this builder on the Java side. The reference is wrapped
        /// in ProcessJNIImpl, and the second local only converts it to the declared Process return
        /// type.
        /// </summary>
        public global::java.lang.Process start() {
            global::java.lang.Process __return_value_local;
            global::java.lang.ProcessJNIImpl __return_value;
            __return_value = new ProcessJNIImpl(start_mid0.CallObject(this));
            __return_value_local = __return_value;
            return __return_value_local;
        }
        
        /// <summary>
        /// Reads the working directory and wraps the reference in a new File wrapper on every call,
        /// so two calls give two distinct C# objects.
        /// </summary>
        public global::java.io.File directory() {
            global::java.io.File __return_value_local;
            global::java.io.File __return_value;
            __return_value = new global::java.io.File(directory_mid1.CallObject(this));
            __return_value_local = __return_value;
            return __return_value_local;
        }
        
        /// <summary>
        /// Sets the working directory. Like every setter here, it wraps the returned builder in a
        /// new ProcessBuilder, so the result is a different C# object from this one and reference
        /// equality between them does not hold.
        /// </summary>
        public global::java.lang.ProcessBuilder directory(global::java.io.File arg0) {
            global::java.lang.ProcessBuilder __return_value;
            __return_value = new ProcessBuilder(directory_mid2.CallObject(this, arg0));
            return __return_value;
        }
        
        /// <summary>
        /// Returns the Java environment map wrapped in MapJNIImpl, the implementation wrapper used
        /// for the Map type.
        /// </summary>
        public global::java.util.Map environment() {
            global::java.util.Map __return_value_local;
            global::java.util.MapJNIImpl __return_value;
            __return_value = new global::java.util.MapJNIImpl(environment_mid3.CallObject(this));
            __return_value_local = __return_value;
            return __return_value_local;
        }
        
        /// <summary>
        /// Replaces the command from a Java List. This overload and the array overload below are
        /// bound to different descriptors, so the static C# argument type decides which Java method
        /// runs.
        /// </summary>
        public global::java.lang.ProcessBuilder command(global::java.util.List arg0) {
            global::java.lang.ProcessBuilder __return_value;
            __return_value = new ProcessBuilder(command_mid4.CallObject(this, arg0));
            return __return_value;
        }
        
        /// <summary>
        /// Reads the command back as a List wrapped in ListJNIImpl.
        /// </summary>
        public global::java.util.List command() {
            global::java.util.List __return_value_local;
            global::java.util.ListJNIImpl __return_value;
            __return_value = new global::java.util.ListJNIImpl(command_mid5.CallObject(this));
            __return_value_local = __return_value;
            return __return_value_local;
        }
        
        /// <summary>
        /// Array form of the command setter; the cast hands the array over as the call's argument
        /// array, in the same way as the array constructor.
        /// </summary>
        public global::java.lang.ProcessBuilder command(global::java.lang.String[] arg0) {
            global::java.lang.ProcessBuilder __return_value;
            __return_value = new ProcessBuilder(command_mid6.CallObject(this, ((object[]) arg0)));
            return __return_value;
        }
        
        /// <summary>
        /// Binds inheritIO, which takes no arguments and returns the builder, wrapped as with the
        /// other setters.
        /// </summary>
        public global::java.lang.ProcessBuilder inheritIO() {
            global::java.lang.ProcessBuilder __return_value;
            __return_value = new ProcessBuilder(inheritIO_mid7.CallObject(this));
            return __return_value;
        }
        
        public global::java.lang.ProcessBuilder redirectError(global::java.io.File arg0) {
            global::java.lang.ProcessBuilder __return_value;
            __return_value = new ProcessBuilder(redirectError_mid8.CallObject(this, arg0));
            return __return_value;
        }
        
        /// <summary>
        /// Getter overload. The reference is wrapped in RedirectJNIImpl, because Redirect is
        /// abstract, and is then returned as the abstract type.
        /// </summary>
        public global::java.lang.ProcessBuilder.Redirect redirectError() {
            global::java.lang.ProcessBuilder.Redirect __return_value;
            global::java.lang.ProcessBuilder.RedirectJNIImpl __return_value_local;
            __return_value_local = new RedirectJNIImpl(redirectError_mid9.CallObject(this));
            __return_value = __return_value_local;
            return __return_value;
        }
        
        /// <summary>
        /// Setter taking a Redirect; the File overload above uses a different ID, so passing a File
        /// or a Redirect calls different Java methods.
        /// </summary>
        public global::java.lang.ProcessBuilder redirectError(global::java.lang.ProcessBuilder.Redirect arg0) {
            global::java.lang.ProcessBuilder __return_value;
            __return_value = new ProcessBuilder(redirectError_mid10.CallObject(this, arg0));
            return __return_value;
        }
        
        /// <summary>
        /// Reads the boolean flag with CallBoolean, so no wrapper is created; C# tells it apart
        /// from the bool setter below by its empty parameter list.
        /// </summary>
        public bool redirectErrorStream() {
            bool __return_value;
            __return_value = redirectErrorStream_mid11.CallBoolean(this);
            return __return_value;
        }
        
        /// <summary>
        /// The bool goes into the argument list to match the (Z) descriptor bound to
        /// redirectErrorStream_mid12.
        /// </summary>
        public global::java.lang.ProcessBuilder redirectErrorStream(bool arg0) {
            global::java.lang.ProcessBuilder __return_value;
            __return_value = new ProcessBuilder(redirectErrorStream_mid12.CallObject(this, arg0));
            return __return_value;
        }
        
        /// <summary>
        /// The three redirectInput overloads follow the redirectError pattern: a File setter, a
        /// getter and a Redirect setter.
        /// </summary>
        public global::java.lang.ProcessBuilder redirectInput(global::java.io.File arg0) {
            global::java.lang.ProcessBuilder __return_value;
            __return_value = new ProcessBuilder(redirectInput_mid13.CallObject(this, arg0));
            return __return_value;
        }
        
        /// <summary>
        /// Getter: wraps the returned reference in RedirectJNIImpl, as redirectError() does.
        /// </summary>
        public global::java.lang.ProcessBuilder.Redirect redirectInput() {
            global::java.lang.ProcessBuilder.Redirect __return_value;
            global::java.lang.ProcessBuilder.RedirectJNIImpl __return_value_local;
            __return_value_local = new RedirectJNIImpl(redirectInput_mid14.CallObject(this));
            __return_value = __return_value_local;
            return __return_value;
        }
        
        public global::java.lang.ProcessBuilder redirectInput(global::java.lang.ProcessBuilder.Redirect arg0) {
            global::java.lang.ProcessBuilder __return_value;
            __return_value = new ProcessBuilder(redirectInput_mid15.CallObject(this, arg0));
            return __return_value;
        }
        
        /// <summary>
        /// The redirectOutput IDs are declared in a different order (File setter, Redirect setter,
        /// getter), so their suffixes do not line up with the redirectError or redirectInput ones;
        /// each binding still matches by descriptor.
        /// </summary>
        public global::java.lang.ProcessBuilder redirectOutput(global::java.io.File arg0) {
            global::java.lang.ProcessBuilder __return_value;
            __return_value = new ProcessBuilder(redirectOutput_mid16.CallObject(this, arg0));
            return __return_value;
        }
        
        public global::java.lang.ProcessBuilder redirectOutput(global::java.lang.ProcessBuilder.Redirect arg0) {
            global::java.lang.ProcessBuilder __return_value;
            __return_value = new ProcessBuilder(redirectOutput_mid17.CallObject(this, arg0));
            return __return_value;
        }
        
        /// <summary>
        /// Getter bound to redirectOutput_mid18, the ()Ljava/lang/ProcessBuilder$Redirect;
        /// descriptor, wrapped in RedirectJNIImpl.
        /// </summary>
        public global::java.lang.ProcessBuilder.Redirect redirectOutput() {
            global::java.lang.ProcessBuilder.Redirect __return_value;
            global::java.lang.ProcessBuilder.RedirectJNIImpl __return_value_local;
            __return_value_local = new RedirectJNIImpl(redirectOutput_mid18.CallObject(this));
            __return_value = __return_value_local;
            return __return_value;
        }
        
        /// <summary>
        /// Abstract wrapper for the nested Java Redirect class. Only type() is abstract. Instances
        /// come from the static factories or the ProcessBuilder getters, which both return
        /// RedirectJNIImpl.
        /// </summary>
        public abstract class Redirect : global::java.lang.Object {
            private static readonly global::Caffeine.Jni.JClass clazz;
            private static readonly global::Caffeine.Jni.JMethod type_mid0;
            private static readonly global::Caffeine.Jni.JMethod appendTo_mid1;
            private static readonly global::Caffeine.Jni.JMethod file_mid2;
            private static readonly global::Caffeine.Jni.JMethod from_mid3;
            private static readonly global::Caffeine.Jni.JMethod to_mid4;
            private static readonly global::Caffeine.Jni.JMethod equals_mid5;
            private static readonly global::Caffeine.Jni.JMethod hashCode_mid6;
            
            /// <summary>
            /// Resolves four instance IDs with GetMethod and three static ones with
            /// GetStaticMethod; this split must stay in step with the null receivers used by
            /// appendTo, from and to.
            /// </summary>
            static Redirect() {
                clazz = global::Caffeine.Jni.JClass.ForName(@"java/lang/ProcessBuilder$Redirect");
                type_mid0 = clazz.GetMethod(@"type", @"()Ljava/lang/ProcessBuilder$Redirect$Type;");
                appendTo_mid1 = clazz.GetStaticMethod(@"appendTo", @"(Ljava/io/File;)Ljava/lang/ProcessBuilder$Redirect;");
                file_mid2 = clazz.GetMethod(@"file", @"()Ljava/io/File;");
                from_mid3 = clazz.GetStaticMethod(@"from", @"(Ljava/io/File;)Ljava/lang/ProcessBuilder$Redirect;");
                to_mid4 = clazz.GetStaticMethod(@"to", @"(Ljava/io/File;)Ljava/lang/ProcessBuilder$Redirect;");
                equals_mid5 = clazz.GetMethod(@"equals", @"(Ljava/lang/Object;)Z");
                hashCode_mid6 = clazz.GetMethod(@"hashCode", @"()I");
            }
            
            protected Redirect(global::Caffeine.Jni.JConstructor ctr, params object[] args) : 
                    base(ctr, args) {
            }
            
            /// <summary>
            /// Wraps an existing reference; as the class is abstract, this constructor is reached
            /// through a subclass such as RedirectJNIImpl.
            /// </summary>
            public Redirect(global::Caffeine.Jni.JObject other) : 
                    base(other) {
            }
            
            public static global::Caffeine.Jni.JClass JClass {
                get {
                    return clazz;
                }
            }
            
            /// <summary>
            /// Each subclass supplies the Java call; RedirectJNIImpl makes it with its own method
            /// ID.
            /// </summary>
            public abstract global::java.lang.ProcessBuilder.Redirect.Type type();
            
            /// <summary>
            /// Static factory: the null receiver stands for the missing instance of a static call,
            /// and the result is wrapped in RedirectJNIImpl since Redirect itself cannot be
            /// created.
            /// </summary>
            public static global::java.lang.ProcessBuilder.Redirect appendTo(global::java.io.File arg0) {
                global::java.lang.ProcessBuilder.Redirect __return_value;
                global::java.lang.ProcessBuilder.RedirectJNIImpl __return_value_local;
                __return_value_local = new RedirectJNIImpl(appendTo_mid1.CallObject(((global::Caffeine.Jni.JObject) (null)), arg0));
                __return_value = __return_value_local;
                return __return_value;
            }
            
            /// <summary>
            /// Virtual so subclasses may replace it; it wraps the returned reference in a new File
            /// wrapper.
            /// </summary>
            public virtual global::java.io.File file() {
                global::java.io.File __return_value_local;
                global::java.io.File __return_value;
                __return_value = new global::java.io.File(file_mid2.CallObject(this));
                __return_value_local = __return_value;
                return __return_value_local;
            }
            
            /// <summary>
            /// Same pattern as appendTo, bound to the static from method.
            /// </summary>
            public static global::java.lang.ProcessBuilder.Redirect from(global::java.io.File arg0) {
                global::java.lang.ProcessBuilder.Redirect __return_value;
                global::java.lang.ProcessBuilder.RedirectJNIImpl __return_value_local;
                __return_value_local = new RedirectJNIImpl(from_mid3.CallObject(((global::Caffeine.Jni.JObject) (null)), arg0));
                __return_value = __return_value_local;
                return __return_value;
            }
            
            /// <summary>
            /// Same pattern as appendTo, bound to the static to method.
            /// </summary>
            public static global::java.lang.ProcessBuilder.Redirect to(global::java.io.File arg0) {
                global::java.lang.ProcessBuilder.Redirect __return_value;
                global::java.lang.ProcessBuilder.RedirectJNIImpl __return_value_local;
                __return_value_local = new RedirectJNIImpl(to_mid4.CallObject(((global::Caffeine.Jni.JObject) (null)), arg0));
                __return_value = __return_value_local;
                return __return_value;
            }
            
            /// <summary>
            /// Overrides the base equals so the comparison runs on the Java side; the argument is
            /// passed as a Java object and the result comes back through CallBoolean.
            /// </summary>
            public override bool equals(global::java.lang.Object arg0) {
                bool __return_value;
                __return_value = equals_mid5.CallBoolean(this, arg0);
                return __return_value;
            }
            
            /// <summary>
            /// Returns the Java hash through CallInt, so it follows the same Java object as the
            /// equals call above.
            /// </summary>
            public override int hashCode() {
                int __return_value;
                __return_value = hashCode_mid6.CallInt(this);
                return __return_value;
            }
            
            /// <summary>
            /// Wraps the nested enum Redirect.Type; in this code, instances are built around
            /// references returned by Java through valueOf or RedirectJNIImpl.type.
            /// </summary>
            public sealed class Type : global::java.lang.Enum {
                private static readonly global::Caffeine.Jni.JClass clazz;
                private static readonly global::Caffeine.Jni.JMethod values_mid0;
                private static readonly global::Caffeine.Jni.JMethod valueOf_mid1;
                
                static Type() {
                    clazz = global::Caffeine.Jni.JClass.ForName(@"java/lang/ProcessBuilder$Redirect$Type");
                    values_mid0 = clazz.GetStaticMethod(@"values", @"()[Ljava/lang/ProcessBuilder$Redirect$Type;");
                    valueOf_mid1 = clazz.GetStaticMethod(@"valueOf", @"(Ljava/lang/String;)Ljava/lang/ProcessBuilder$Redirect$Type;");
                }
                
                protected Type(global::Caffeine.Jni.JConstructor ctr, params object[] args) : 
                        base(ctr, args) {
                }
                
                public Type(global::Caffeine.Jni.JObject other) : 
                        base(other) {
                }
                
                public static global::Caffeine.Jni.JClass JClass {
                    get {
                        return clazz;
                    }
                }
                
                /// <summary>
                /// Calls the static values method and turns the returned Java array into a C#
                /// array. The cast goes through object, which defers the type check to run time. It
                /// succeeds only if Elements holds an array of Type wrappers or a derived type, and
                /// otherwise throws InvalidCastException.
                /// </summary>
                public static global::java.lang.ProcessBuilder.Redirect.Type[] values() {
                    global::java.lang.ProcessBuilder.Redirect.Type[] __return_value_local;
                    global::Caffeine.Jni.JObject elements;
                    global::Caffeine.Jni.JObjectArray array;
                    elements = values_mid0.CallObject(((global::Caffeine.Jni.JObject) (null)));
                    array = new global::Caffeine.Jni.JObjectArray(elements);
                    __return_value_local = ((global::java.lang.ProcessBuilder.Redirect.Type[]) ((object) (((global::Caffeine.Jni.JArray) (array)).Elements)));
                    return __return_value_local;
                }
                
                /// <summary>
                /// Looks up a constant by name on the Java side and wraps the reference; this
                /// wrapper adds no name check of its own.
                /// </summary>
                public static global::java.lang.ProcessBuilder.Redirect.Type valueOf(global::java.lang.String arg0) {
                    global::java.lang.ProcessBuilder.Redirect.Type __return_value;
                    __return_value = new Type(valueOf_mid1.CallObject(((global::Caffeine.Jni.JObject) (null)), arg0));
                    return __return_value;
                }
            }
        }
        
        /// <summary>
        /// Concrete Redirect for every reference this code gets back as a Redirect. It resolves the
        /// same Java class and type method as Redirect under its own static fields, since the
        /// private fields of Redirect are not visible from here.
        /// </summary>
        public sealed class RedirectJNIImpl : global::java.lang.ProcessBuilder.Redirect {
            private static readonly global::Caffeine.Jni.JClass clazz;
            private static readonly global::Caffeine.Jni.JMethod type_mid0;
            
            static RedirectJNIImpl() {
                clazz = global::Caffeine.Jni.JClass.ForName(@"java/lang/ProcessBuilder$Redirect");
                type_mid0 = clazz.GetMethod(@"type", @"()Ljava/lang/ProcessBuilder$Redirect$Type;");
            }
            
            public RedirectJNIImpl(global::Caffeine.Jni.JObject other) : 
                    base(other) {
            }
            
            /// <summary>
            /// Implements the abstract type() by calling the Java method and wrapping the returned
            /// enum constant in a new Type wrapper each time.
            /// </summary>
            public override global::java.lang.ProcessBuilder.Redirect.Type type() {
                global::java.lang.ProcessBuilder.Redirect.Type __return_value;
                __return_value = new global::java.lang.ProcessBuilder.Redirect.Type(type_mid0.CallObject(this));
                return __return_value;
            }
        }
    }
    
    /// <summary>
    /// Concrete wrapper for any Java Number reference. The IDs are looked up on java/lang/Number,
    /// and JNI instance calls dispatch virtually, so an Integer or Double reference runs its own
    /// conversion method.
    /// </summary>
    public sealed class NumberJNIImpl : global::java.lang.Number {
        private static readonly global::Caffeine.Jni.JClass clazz;
        private static readonly global::Caffeine.Jni.JMethod intValue_mid2;
        private static readonly global::Caffeine.Jni.JMethod longValue_mid3;
        private static readonly global::Caffeine.Jni.JMethod floatValue_mid4;
        private static readonly global::Caffeine.Jni.JMethod doubleValue_mid5;
        
        /// <summary>
        /// The suffixes start at 2; only the four accessors below are resolved here.
        /// </summary>
        static NumberJNIImpl() {
            clazz = global::Caffeine.Jni.JClass.ForName(@"java/lang/Number");
            intValue_mid2 = clazz.GetMethod(@"intValue", @"()I");
            longValue_mid3 = clazz.GetMethod(@"longValue", @"()J");
            floatValue_mid4 = clazz.GetMethod(@"floatValue", @"()F");
            doubleValue_mid5 = clazz.GetMethod(@"doubleValue", @"()D");
        }
        
        public NumberJNIImpl(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        /// <summary>
        /// Each accessor passes the Java result through unchanged, and any narrowing or rounding
        /// happens inside the Java method. This code only picks the Call variant that matches the
        /// descriptor letter: I, J, F or D.
        /// </summary>
        public override int intValue() {
            int __return_value;
            __return_value = intValue_mid2.CallInt(this);
            return __return_value;
        }
        
        /// <summary>
        /// J is the JNI letter for long, hence CallLong rather than CallInt.
        /// </summary>
        public override long longValue() {
            long __return_value;
            __return_value = longValue_mid3.CallLong(this);
            return __return_value;
        }
        
        public override float floatValue() {
            float __return_value;
            __return_value = floatValue_mid4.CallFloat(this);
            return __return_value;
        }
        
        public override double doubleValue() {
            double __return_value;
            __return_value = doubleValue_mid5.CallDouble(this);
            return __return_value;
        }
    }
}

namespace java.lang.management {
    /// <summary>
    /// Internal wrapper for an enum in the management package, with the same values and valueOf
    /// pattern as Redirect.Type.
    /// </summary>
    internal sealed class PlatformComponent : global::java.lang.Enum {
        private static readonly global::Caffeine.Jni.JClass clazz;
        private static readonly global::Caffeine.Jni.JMethod values_mid0;
        private static readonly global::Caffeine.Jni.JMethod valueOf_mid1;
        
        static PlatformComponent() {
            clazz = global::Caffeine.Jni.JClass.ForName(@"java/lang/management/PlatformComponent");
            values_mid0 = clazz.GetStaticMethod(@"values", @"()[Ljava/lang/management/PlatformComponent;");
            valueOf_mid1 = clazz.GetStaticMethod(@"valueOf", @"(Ljava/lang/String;)Ljava/lang/management/PlatformComponent;");
        }
        
        protected PlatformComponent(global::Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public PlatformComponent(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static global::Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        /// <summary>
        /// Same run-time cast rule as Redirect.Type.values: Elements must really hold
        /// PlatformComponent elements for the cast to succeed.
        /// </summary>
        public static global::java.lang.management.PlatformComponent[] values() {
            global::java.lang.management.PlatformComponent[] __return_value_local;
            global::Caffeine.Jni.JObject elements;
            global::Caffeine.Jni.JObjectArray array;
            elements = values_mid0.CallObject(((global::Caffeine.Jni.JObject) (null)));
            array = new global::Caffeine.Jni.JObjectArray(elements);
            __return_value_local = ((global::java.lang.management.PlatformComponent[]) ((object) (((global::Caffeine.Jni.JArray) (array)).Elements)));
            return __return_value_local;
        }
        
        /// <summary>
        /// Wraps whatever constant the static Java valueOf returns for the given name.
        /// </summary>
        public static global::java.lang.management.PlatformComponent valueOf(global::java.lang.String arg0) {
            global::java.lang.management.PlatformComponent __return_value;
            __return_value = new PlatformComponent(valueOf_mid1.CallObject(((global::Caffeine.Jni.JObject) (null)), arg0));
            return __return_value;
        }
    }
    
    /// <summary>
    /// Enum wrapper that also binds toString, so its text comes from the Java method for this enum
    /// rather than from the base wrapper.
    /// </summary>
    public sealed class MemoryType : global::java.lang.Enum {
        private static readonly global::Caffeine.Jni.JClass clazz;
        private static readonly global::Caffeine.Jni.JMethod values_mid0;
        private static readonly global::Caffeine.Jni.JMethod valueOf_mid1;
        private static readonly global::Caffeine.Jni.JMethod toString_mid2;
        
        static MemoryType() {
            clazz = global::Caffeine.Jni.JClass.ForName(@"java/lang/management/MemoryType");
            values_mid0 = clazz.GetStaticMethod(@"values", @"()[Ljava/lang/management/MemoryType;");
            valueOf_mid1 = clazz.GetStaticMethod(@"valueOf", @"(Ljava/lang/String;)Ljava/lang/management/MemoryType;");
            toString_mid2 = clazz.GetMethod(@"toString", @"()Ljava/lang/String;");
        }
        
        protected MemoryType(global::Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public MemoryType(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static global::Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        /// <summary>
        /// Same array conversion and run-time cast rule as the other enum values methods.
        /// </summary>
        public static global::java.lang.management.MemoryType[] values() {
            global::java.lang.management.MemoryType[] __return_value_local;
            global::Caffeine.Jni.JObject elements;
            global::Caffeine.Jni.JObjectArray array;
            elements = values_mid0.CallObject(((global::Caffeine.Jni.JObject) (null)));
            array = new global::Caffeine.Jni.JObjectArray(elements);
            __return_value_local = ((global::java.lang.management.MemoryType[]) ((object) (((global::Caffeine.Jni.JArray) (array)).Elements)));
            return __return_value_local;
        }
        
        public static global::java.lang.management.MemoryType valueOf(global::java.lang.String arg0) {
            global::java.lang.management.MemoryType __return_value;
            __return_value = new MemoryType(valueOf_mid1.CallObject(((global::Caffeine.Jni.JObject) (null)), arg0));
            return __return_value;
        }
        
        /// <summary>
        /// Overrides the base toString and wraps the returned Java string in a new String wrapper;
        /// the extra local only repeats the assignment.
        /// </summary>
        public override global::java.lang.String toString() {
            global::java.lang.String __return_value_local;
            global::java.lang.String __return_value;
            __return_value = new global::java.lang.String(toString_mid2.CallObject(this));
            __return_value_local = __return_value;
            return __return_value_local;
        }
    }
    
    /// <summary>
    /// Wrapper for a permission class deriving from the BasicPermission wrapper; it has
    /// constructors only, so any further behavior comes from the base wrappers.
    /// </summary>
    public sealed class ManagementPermission : global::java.security.BasicPermission {
        private static readonly global::Caffeine.Jni.JClass clazz;
        private static readonly global::Caffeine.Jni.JConstructor ctor0;
        private static readonly global::Caffeine.Jni.JConstructor ctor1;
        
        static ManagementPermission() {
            clazz = global::Caffeine.Jni.JClass.ForName(@"java/lang/management/ManagementPermission");
            ctor0 = clazz.GetConstructor(@"(Ljava/lang/String;)V");
            // The two-argument constructor takes two Strings, matching the two-argument C#
            // constructor below.
            ctor1 = clazz.GetConstructor(@"(Ljava/lang/String;Ljava/lang/String;)V");
        }
        
        public ManagementPermission(global::java.lang.String arg0) : 
                base(ctor0, new object[] {
                        arg0}) {
        }
        
        /// <summary>
        /// Passes both strings in declared order, which must match the (String, String) descriptor
        /// bound to ctor1.
        /// </summary>
        public ManagementPermission(global::java.lang.String arg0, global::java.lang.String arg1) : 
                base(ctor1, new object[] {
                        arg0,
                        arg1}) {
        }
        
        protected ManagementPermission(global::Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public ManagementPermission(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static global::Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
}

namespace java.lang.instrument {
    /// <summary>
    /// Wrapper for an exception class from the instrumentation package; it creates or wraps Java
    /// exception objects and adds no methods.
    /// </summary>
    public class IllegalClassFormatException : global::java.lang.Exception {
        private static readonly global::Caffeine.Jni.JClass clazz;
        private static readonly global::Caffeine.Jni.JConstructor ctor0;
        private static readonly global::Caffeine.Jni.JConstructor ctor1;
        
        static IllegalClassFormatException() {
            clazz = global::Caffeine.Jni.JClass.ForName(@"java/lang/instrument/IllegalClassFormatException");
            ctor0 = clazz.GetConstructor(@"()V");
            ctor1 = clazz.GetConstructor(@"(Ljava/lang/String;)V");
        }
        
        /// <summary>
        /// No-argument form: with params, base(ctor0) passes an empty argument array, matching the
        /// ()V descriptor.
        /// </summary>
        public IllegalClassFormatException() : 
                base(ctor0) {
        }
        
        public IllegalClassFormatException(global::java.lang.String arg0) : 
                base(ctor1, new object[] {
                        arg0}) {
        }
        
        protected IllegalClassFormatException(global::Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public IllegalClassFormatException(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static global::Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
}

namespace java.lang {
    /// <summary>
    /// Wrapper for BootstrapMethodError with four constructor forms; each C# constructor is tied to
    /// one descriptor through its ctorN field.
    /// </summary>
    public class BootstrapMethodError : global::java.lang.LinkageError {
        private static readonly global::Caffeine.Jni.JClass clazz;
        private static readonly global::Caffeine.Jni.JConstructor ctor0;
        private static readonly global::Caffeine.Jni.JConstructor ctor1;
        private static readonly global::Caffeine.Jni.JConstructor ctor2;
        private static readonly global::Caffeine.Jni.JConstructor ctor3;
        
        /// <summary>
        /// The four IDs differ only by descriptor: Throwable; String and Throwable; String; and
        /// none. Swapping two would make a C# constructor call a Java constructor with a different
        /// argument list.
        /// </summary>
        static BootstrapMethodError() {
            clazz = global::Caffeine.Jni.JClass.ForName(@"java/lang/BootstrapMethodError");
            ctor0 = clazz.GetConstructor(@"(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor(@"(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor(@"(Ljava/lang/String;)V");
            ctor3 = clazz.GetConstructor(@"()V");
        }
        
        /// <summary>
        /// Cause-only form; C# overload resolution picks it over the String form from the static
        /// type of the argument.
        /// </summary>
        public BootstrapMethodError(global::java.lang.Throwable arg0) : 
                base(ctor0, new object[] {
                        arg0}) {
        }
        
        /// <summary>
        /// Message and cause, in the order the descriptor lists them.
        /// </summary>
        public BootstrapMethodError(global::java.lang.String arg0, global::java.lang.Throwable arg1) : 
                base(ctor1, new object[] {
                        arg0,
                        arg1}) {
        }
        
        public BootstrapMethodError(global::java.lang.String arg0) : 
                base(ctor2, new object[] {
                        arg0}) {
        }
        
        public BootstrapMethodError() : 
                base(ctor3) {
        }
        
        protected BootstrapMethodError(global::Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public BootstrapMethodError(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static global::Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
    
    /// <summary>
    /// Wrapper for AbstractMethodError with a no-argument and a message constructor, bound the same
    /// way as IllegalClassFormatException.
    /// </summary>
    public class AbstractMethodError : global::java.lang.IncompatibleClassChangeError {
        private static readonly global::Caffeine.Jni.JClass clazz;
        private static readonly global::Caffeine.Jni.JConstructor ctor0;
        private static readonly global::Caffeine.Jni.JConstructor ctor1;
        
        static AbstractMethodError() {
            clazz = global::Caffeine.Jni.JClass.ForName(@"java/lang/AbstractMethodError");
            ctor0 = clazz.GetConstructor(@"()V");
            ctor1 = clazz.GetConstructor(@"(Ljava/lang/String;)V");
        }
        
        /// <summary>
        /// With params, base(ctor0) passes an empty argument array for the ()V descriptor.
        /// </summary>
        public AbstractMethodError() : 
                base(ctor0) {
        }
        
        public AbstractMethodError(global::java.lang.String arg0) : 
                base(ctor1, new object[] {
                        arg0}) {
        }
        
        protected AbstractMethodError(global::Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public AbstractMethodError(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static global::Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
namespace java.io {
    /// <summary>
    /// Concrete wrapper for references typed as the Java ObjectInputValidation interface; it
    /// implements the C# interface by forwarding to the one Java method.
    /// </summary>
    public sealed class ObjectInputValidationJNIImpl : global::java.lang.Object, global::java.io.ObjectInputValidation {
        private static readonly global::Caffeine.Jni.JClass clazz;
        private static readonly global::Caffeine.Jni.JMethod validateObject_mid0;
        
        static ObjectInputValidationJNIImpl() {
            clazz = global::Caffeine.Jni.JClass.ForName(@"java/io/ObjectInputValidation");
            validateObject_mid0 = clazz.GetMethod(@"validateObject", @"()V");
        }
        
        public ObjectInputValidationJNIImpl(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static global::Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        /// <summary>
        /// CallVoid fits the ()V descriptor: Java returns nothing, so the wrapper returns nothing
        /// either.
        /// </summary>
        public void validateObject() {
            validateObject_mid0.CallVoid(this);
        }
    }
    
    /// <summary>
    /// Concrete InputStream wrapper that binds only the single-byte read; other stream members come
    /// from the base InputStream wrapper.
    /// </summary>
    public sealed class InputStreamJNIImpl : global::java.io.InputStream {
        private static readonly global::Caffeine.Jni.JClass clazz;
        private static readonly global::Caffeine.Jni.JMethod read_mid6;
        
        static InputStreamJNIImpl() {
            clazz = global::Caffeine.Jni.JClass.ForName(@"java/io/InputStream");
            read_mid6 = clazz.GetMethod(@"read", @"()I");
        }
        
        public InputStreamJNIImpl(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        /// <summary>
        /// Returns the Java int unchanged, so the end-of-stream value -1 and byte values 0 to 255
        /// reach the caller as Java produced them.
        /// </summary>
        public override int read() {
            int __return_value;
            __return_value = read_mid6.CallInt(this);
            return __return_value;
        }
    }
    
    /// <summary>
    /// Internal wrapper that resolves only the Java class handle and binds no Java methods; it can
    /// wrap a reference or be built from a constructor ID.
    /// </summary>
    internal class Bits : global::java.lang.Object {
        private static readonly global::Caffeine.Jni.JClass clazz;
        
        static Bits() {
            clazz = global::Caffeine.Jni.JClass.ForName(@"java/io/Bits");
        }
        
        protected Bits(global::Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public Bits(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static global::Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
namespace org.xml.sax {
    /// <summary>
    /// Concrete wrapper for references typed as the SAX Locator interface; each getter makes one
    /// JNI call on the wrapped reference.
    /// </summary>
    public sealed class LocatorJNIImpl : global::java.lang.Object, global::org.xml.sax.Locator {
        private static readonly global::Caffeine.Jni.JClass clazz;
        private static readonly global::Caffeine.Jni.JMethod getLineNumber_mid0;
        private static readonly global::Caffeine.Jni.JMethod getPublicId_mid1;
        private static readonly global::Caffeine.Jni.JMethod getSystemId_mid2;
        private static readonly global::Caffeine.Jni.JMethod getColumnNumber_mid3;
        
        static LocatorJNIImpl() {
            clazz = global::Caffeine.Jni.JClass.ForName(@"org/xml/sax/Locator");
            getLineNumber_mid0 = clazz.GetMethod(@"getLineNumber", @"()I");
            getPublicId_mid1 = clazz.GetMethod(@"getPublicId", @"()Ljava/lang/String;");
            getSystemId_mid2 = clazz.GetMethod(@"getSystemId", @"()Ljava/lang/String;");
            getColumnNumber_mid3 = clazz.GetMethod(@"getColumnNumber", @"()I");
        }
        
        public LocatorJNIImpl(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static global::Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        /// <summary>
        /// Line and column numbers come back as plain ints via CallInt, with no adjustment.
        /// </summary>
        public int getLineNumber() {
            int __return_value;
            __return_value = getLineNumber_mid0.CallInt(this);
            return __return_value;
        }
        
        /// <summary>
        /// Wraps the reference from Java in a new String wrapper on every call; getSystemId below
        /// does the same.
        /// </summary>
        public java.lang.String getPublicId() {
            java.lang.String __return_value_local;
            java.lang.String __return_value;
            __return_value = new java.lang.String(getPublicId_mid1.CallObject(this));
            __return_value_local = __return_value;
            return __return_value_local;
        }
        
        public java.lang.String getSystemId() {
            java.lang.String __return_value_local;
            java.lang.String __return_value;
            __return_value = new java.lang.String(getSystemId_mid2.CallObject(this));
            __return_value_local = __return_value;
            return __return_value_local;
        }
        
        public int getColumnNumber() {
            int __return_value;
            __return_value = getColumnNumber_mid3.CallInt(this);
            return __return_value;
        }
    }
}
