/*
 * Wraps the Java Phaser synchronizer through JNI. The static constructor resolves the class, four
 * constructors and seventeen methods once. Each instance method then forwards to the Java object
 * and returns an int, a boolean or a wrapped reference. Blocking calls such as
 * arriveAndAwaitAdvance wait inside the Java call, and the wrapper adds no waiting or thread
 * handling of its own. Parent and root phasers come back as new wrappers around the Java
 * references.
 */
namespace java.util.concurrent {
    /*
* This is an auto-generated class. Please do not modify this file.
* Signature: java.util.concurrent.Phaser
*/
    public class Phaser : java.lang.Object {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JConstructor ctor2;
        private static readonly Caffeine.Jni.JConstructor ctor3;
        private static readonly Caffeine.Jni.JMethod register_mid0;
        private static readonly Caffeine.Jni.JMethod getParent_mid1;
        private static readonly Caffeine.Jni.JMethod getRoot_mid2;
        private static readonly Caffeine.Jni.JMethod arrive_mid3;
        private static readonly Caffeine.Jni.JMethod arriveAndAwaitAdvance_mid4;
        private static readonly Caffeine.Jni.JMethod arriveAndDeregister_mid5;
        private static readonly Caffeine.Jni.JMethod awaitAdvance_mid6;
        private static readonly Caffeine.Jni.JMethod awaitAdvanceInterruptibly_mid7;
        private static readonly Caffeine.Jni.JMethod awaitAdvanceInterruptibly_mid8;
        private static readonly Caffeine.Jni.JMethod bulkRegister_mid9;
        private static readonly Caffeine.Jni.JMethod forceTermination_mid10;
        private static readonly Caffeine.Jni.JMethod getArrivedParties_mid11;
        private static readonly Caffeine.Jni.JMethod getPhase_mid12;
        private static readonly Caffeine.Jni.JMethod getRegisteredParties_mid13;
        private static readonly Caffeine.Jni.JMethod getUnarrivedParties_mid14;
        private static readonly Caffeine.Jni.JMethod isTerminated_mid15;
        private static readonly Caffeine.Jni.JMethod toString_mid16;
        static Phaser() {
            clazz = Caffeine.Jni.JClass.ForName("java/util/concurrent/Phaser"); // clazz
            // ctor0 takes a parent and a party count, ctor1 takes nothing, ctor2 takes a party
            // count and ctor3 takes a parent. The public constructors below use them in that same
            // order.
            ctor0 = clazz.GetConstructor("(Ljava/util/concurrent/Phaser;I)V"); // ctor0
            ctor1 = clazz.GetConstructor("()V"); // ctor1
            ctor2 = clazz.GetConstructor("(I)V"); // ctor2
            ctor3 = clazz.GetConstructor("(Ljava/util/concurrent/Phaser;)V"); // ctor3
            register_mid0 = clazz.GetMethod("register", "()I");
            getParent_mid1 = clazz.GetMethod("getParent", "()Ljava/util/concurrent/Phaser;");
            getRoot_mid2 = clazz.GetMethod("getRoot", "()Ljava/util/concurrent/Phaser;");
            arrive_mid3 = clazz.GetMethod("arrive", "()I");
            arriveAndAwaitAdvance_mid4 = clazz.GetMethod("arriveAndAwaitAdvance", "()I");
            arriveAndDeregister_mid5 = clazz.GetMethod("arriveAndDeregister", "()I");
            awaitAdvance_mid6 = clazz.GetMethod("awaitAdvance", "(I)I");
            awaitAdvanceInterruptibly_mid7 = clazz.GetMethod("awaitAdvanceInterruptibly", "(I)I");
            awaitAdvanceInterruptibly_mid8 = clazz.GetMethod("awaitAdvanceInterruptibly", "(IJLjava/util/concurrent/TimeUnit;)I");
            bulkRegister_mid9 = clazz.GetMethod("bulkRegister", "(I)I");
            forceTermination_mid10 = clazz.GetMethod("forceTermination", "()V");
            getArrivedParties_mid11 = clazz.GetMethod("getArrivedParties", "()I");
            getPhase_mid12 = clazz.GetMethod("getPhase", "()I");
            getRegisteredParties_mid13 = clazz.GetMethod("getRegisteredParties", "()I");
            getUnarrivedParties_mid14 = clazz.GetMethod("getUnarrivedParties", "()I");
            isTerminated_mid15 = clazz.GetMethod("isTerminated", "()Z");
            toString_mid16 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }
        public Phaser(Phaser arg0, int arg1) : base(ctor0, arg0, arg1) { }
        public Phaser() : base(ctor1) { }
        public Phaser(int arg0) : base(ctor2, arg0) { }
        public Phaser(Phaser arg0) : base(ctor3, arg0) { }
        protected Phaser(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) { }
        /// <summary>
        /// Wraps an existing Java reference; getParent and getRoot use this constructor to turn
        /// their results into wrappers.
        /// </summary>
        public Phaser(Caffeine.Jni.JObject other) : base(other) { }
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>
        /// Registers one more party with the Java phaser and returns the int that the Java method
        /// reports.
        /// </summary>
        public virtual int register() {
            int return_;
            return_ = register_mid0
              .CallInt((Caffeine.Jni.JObject)this);
            return return_;
        }
        /// <summary>
        /// The returned reference is always wrapped in a new Phaser, so each call gives a distinct
        /// .NET object. Reference equality between two results therefore does not show whether they
        /// are the same Java phaser.
        /// </summary>
        public virtual Phaser getParent() {
            Phaser return_;
            return_ = new Phaser(getParent_mid1
              .CallObject((Caffeine.Jni.JObject)this));
            return return_;
        }
        public virtual Phaser getRoot() {
            Phaser return_;
            return_ = new Phaser(getRoot_mid2
              .CallObject((Caffeine.Jni.JObject)this));
            return return_;
        }
        /// <summary>
        /// Returns without waiting for other parties; compare arriveAndAwaitAdvance below, which
        /// waits.
        /// </summary>
        public virtual int arrive() {
            int return_;
            return_ = arrive_mid3
              .CallInt((Caffeine.Jni.JObject)this);
            return return_;
        }
        /// <summary>
        /// Blocks inside the Java call until the phase advances, so the calling .NET thread is held
        /// for that whole time.
        /// </summary>
        public virtual int arriveAndAwaitAdvance() {
            int return_;
            return_ = arriveAndAwaitAdvance_mid4
              .CallInt((Caffeine.Jni.JObject)this);
            return return_;
        }
        public virtual int arriveAndDeregister() {
            int return_;
            return_ = arriveAndDeregister_mid5
              .CallInt((Caffeine.Jni.JObject)this);
            return return_;
        }
        /// <summary>
        /// arg0 is a phase number and is passed to Java unchanged.
        /// </summary>
        public virtual int awaitAdvance(int arg0) {
            int return_;
            return_ = awaitAdvance_mid6
              .CallInt((Caffeine.Jni.JObject)this, arg0);
            return return_;
        }
        /// <summary>
        /// Both overloads take a phase number in arg0. The second one also takes a timeout of arg1
        /// units of arg2, passed to Java as a long and a TimeUnit reference.
        /// </summary>
        public virtual int awaitAdvanceInterruptibly(int arg0) {
            int return_;
            return_ = awaitAdvanceInterruptibly_mid7
              .CallInt((Caffeine.Jni.JObject)this, arg0);
            return return_;
        }
        public virtual int awaitAdvanceInterruptibly(int arg0, long arg1, TimeUnit arg2) {
            int return_;
            return_ = awaitAdvanceInterruptibly_mid8
              .CallInt((Caffeine.Jni.JObject)this, arg0, arg1, (object)arg2);
            return return_;
        }
        /// <summary>
        /// arg0 is the number of parties to add in one call, as opposed to register, which adds
        /// one.
        /// </summary>
        public virtual int bulkRegister(int arg0) {
            int return_;
            return_ = bulkRegister_mid9
              .CallInt((Caffeine.Jni.JObject)this, arg0);
            return return_;
        }
        /// <summary>
        /// Takes no arguments and returns nothing; any change of state is visible only through
        /// later calls such as isTerminated.
        /// </summary>
        public virtual void forceTermination() {
            forceTermination_mid10
              .CallVoid((Caffeine.Jni.JObject)this);
        }
        /// <summary>
        /// The arrived, registered and unarrived counts are read in separate JNI calls. Reading
        /// them one after another on a phaser that is in use can therefore give values that do not
        /// add up.
        /// </summary>
        public virtual int getArrivedParties() {
            int return_;
            return_ = getArrivedParties_mid11
              .CallInt((Caffeine.Jni.JObject)this);
            return return_;
        }
        /// <summary>
        /// Unlike the other methods this one is not virtual, so subclasses of this wrapper cannot
        /// replace it.
        /// </summary>
        public int getPhase() {
            int return_;
            return_ = getPhase_mid12
              .CallInt((Caffeine.Jni.JObject)this);
            return return_;
        }
        public virtual int getRegisteredParties() {
            int return_;
            return_ = getRegisteredParties_mid13
              .CallInt((Caffeine.Jni.JObject)this);
            return return_;
        }
        public virtual int getUnarrivedParties() {
            int return_;
            return_ = getUnarrivedParties_mid14
              .CallInt((Caffeine.Jni.JObject)this);
            return return_;
        }
        public virtual bool isTerminated() {
            bool return_;
            return_ = isTerminated_mid15
              .CallBoolean((Caffeine.Jni.JObject)this);
            return return_;
        }
        /// <summary>
        /// Overrides toString so that the text comes from the Java object rather than from the base
        /// wrapper.
        /// </summary>
        public override java.lang.String toString() {
            java.lang.String return_;
            return_ = new java.lang.String(toString_mid16
              .CallObject((Caffeine.Jni.JObject)this));
            return return_;
        }
    }
}
