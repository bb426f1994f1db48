using System;
using System.ComponentModel;
using System.Linq;
using System.Threading;
using System.Windows.Threading;
using log4net;
using Database;
using GalleNix;

namespace JobManager
{
    //Our own pool implementation because the .NET one starts up too many connections.
    //this has a limit of threads that are kept alive for up to 60 seconds and this 
    //limit can be set in the ctor.
    //if a job fails with an exception, the thread is terminated. 
    //the workers that call QueueUserWorkItem specify the callback to wait for the result on the 
    //main thread of the client, not this pool class because we want to know the 
    //client's dispatcher in the caller.
    public class MxThreadPool : IDisposable
    {
        private static readonly ILog m_Logger = log4net.LogManager.GetLogger(typeof(MxThreadPool));

        //We simply run a single pool with the parameters from MxSettings.
        private static readonly MxThreadPool g_ThreadPool = 
            new MxThreadPool(Database.MXSettings.Comms_MaxParalellInstances , g_IdleThreadExitTimeoutSeconds*1000);

        /// <summary>
        /// One shared pool, created on first use of the class. The idle timeout is a const, so
        /// using it in the initializer above works even though it is declared further down.
        /// </summary>
        internal static MxThreadPool getInstance()
        {
            return g_ThreadPool;
        }

        //call this from UI thread
        public static WorkItemBackgroundWorker createWorker()
        {
            // The worker captures Dispatcher.CurrentDispatcher, so its progress and completion
            // events run on the creating thread. On a thread that never pumps its dispatcher they
            // are queued but never run.
            return new WorkItemBackgroundWorker(getInstance());
        }

        public static WorkItemBackgroundWorker createJobRunner(IJob job)
        {
            // Same as createWorker, with the job run as the DoWork handler.
            return new WorkItemBackgroundWorkerJobRunner(getInstance(), job);
        }



        //unused thread will exit after this time
        private const int g_IdleThreadExitTimeoutSeconds = 60; //60 seconds

        /// <summary>
        /// IWorkItem
        /// </summary>
        private interface IWorkItem
        {
            /// <summary>
            /// The pool checks isCancelRequested once, when a thread takes the item. If it is true,
            /// OnCancel runs instead of OnRun and OnCompleted. OnCompleted gets the exception from
            /// OnRun, or null.
            /// </summary>
            void OnRun();
            void OnCompleted(Exception ex);
            void OnCancel();
            bool isCancelRequested();
        }

        /// <summary>
        /// WaitCallback wrapper.
        /// </summary>
        private class WorkItemWaitCallback : IWorkItem
        {
            private WaitCallback _callBack;
            private object _state;

            public WorkItemWaitCallback(WaitCallback callBack, object state)
            {
                _callBack = callBack;
                _state = state;
            }

            public void OnRun()
            {
                _callBack(_state);
            }

            /// <summary>
            /// Only logged. The pool thread still exits after a throwing item, and a replacement is
            /// started.
            /// </summary>
            public void OnCompleted(Exception ex)
            {
                if (ex != null)
                {
                    m_Logger.Error("An exception ocurred while running a WorkItemWaitCallback", ex);
                }
            }

            public void OnCancel()
            {
                //nothing 
            }

            /// <summary>
            /// A plain callback cannot be cancelled once queued.
            /// </summary>
            public bool isCancelRequested()
            {
                return false;
            }
        }


        /// <summary>
        /// BackgroundWorker emulator.
        /// </summary>
        public class WorkItemBackgroundWorker : BackgroundWorker
        {
            private MxThreadPool pool;
            private Dispatcher callingThreadDispatcher;
            private WorkItemProxy proxy;
            private object argument;
            protected object result;
            protected bool cancelled;

            /// <summary>
            /// WorkerSupportsCancellation is left false, so CancelAsync throws
            /// InvalidOperationException unless the caller sets it first. IsBusy stays false
            /// because the base RunWorkerAsync is never called.
            /// </summary>
            public WorkItemBackgroundWorker(MxThreadPool pool)
            {
                this.pool = pool;
                this.proxy = new WorkItemProxy(this);
                this.callingThreadDispatcher = Dispatcher.CurrentDispatcher;
                WorkerReportsProgress = true;
            }

            /// <summary>
            /// These hide BackgroundWorker.RunWorkerAsync rather than override it. A call through a
            /// BackgroundWorker reference runs the base implementation instead of queueing on this
            /// pool.
            /// </summary>
            public void RunWorkerAsync()
            {
                RunWorkerAsync(null);
            }

            public void RunWorkerAsync(object argument)
            {
                // Stored on the worker, not on the queued item. Calling again before the first run
                // starts makes both runs use the latest argument.
                this.argument = argument;
                pool.QueueUserWorkItem(proxy);
            }

            /// <summary>
            /// The finally captures Result and Cancel even when a DoWork handler throws, so
            /// OnCompleted reports them together with the exception.
            /// </summary>
            protected virtual void OnRun()
            {
                DoWorkEventArgs e = new DoWorkEventArgs(argument);
                try
                {
                    OnDoWork(e);
                }
                finally
                {
                    result = e.Result;
                    cancelled = e.Cancel;
                }
            }

            /// <summary>
            /// Used when cancellation was requested before a pool thread took the item. DoWork
            /// never runs, and result holds whatever an earlier run left, or null.
            /// </summary>
            protected virtual void OnCancel()
            {
                RunWorkerCompletedEventArgs e = new RunWorkerCompletedEventArgs(result, null, true);
                OnRunWorkerCompleted(e);
            }

            protected virtual void OnCompleted(Exception ex)
            {
                RunWorkerCompletedEventArgs e = new RunWorkerCompletedEventArgs(result, ex, cancelled);
                OnRunWorkerCompleted(e);
            }

            protected virtual bool isCancelRequested()
            {
                return CancellationPending;
            }


            /// <summary>
            /// Completion and progress are posted with BeginInvoke, so handlers run later on the
            /// creating thread and the pool thread never waits for them.
            /// </summary>
            protected override void OnRunWorkerCompleted(RunWorkerCompletedEventArgs e)
            {
                m_Logger.Trace("...dispatching complete event");
                callingThreadDispatcher.BeginInvoke(new OnRunWorkerCompletedDelegate(base.OnRunWorkerCompleted), new object[] { e });
            }

            protected override void OnProgressChanged(ProgressChangedEventArgs e)
            {
                m_Logger.Trace("...dispatching progress event");
                callingThreadDispatcher.BeginInvoke(new OnProgressChangedDelegate(base.OnProgressChanged), new object[] { e });
            }

            //proxy so we can cancel even if the runner is not on the UI thread
            private class WorkItemProxy : IWorkItem
            {
                private WorkItemBackgroundWorker container;

                /// <summary>
                /// Each call to RunWorkerAsync queues this same proxy again.
                /// </summary>
                public WorkItemProxy(WorkItemBackgroundWorker container)
                {
                    this.container = container;
                }

                public void OnRun()
                {
                    container.OnRun();
                }

                public void OnCompleted(Exception ex)
                {
                    container.OnCompleted(ex);
                }

                public void OnCancel()
                {
                    container.OnCancel();
                }

                public bool isCancelRequested()
                {
                    return container.isCancelRequested();
                }
            }


            
            public delegate void OnProgressChangedDelegate(ProgressChangedEventArgs e);
            public delegate void OnRunWorkerCompletedDelegate(RunWorkerCompletedEventArgs e);
        }

        //this is a worker - always declare as RunnerWorker to distinguish between anonmous work, as opposed
        //to job only work thats fed into and run on the thread pool threads
        public class WorkItemBackgroundWorkerJobRunner : WorkItemBackgroundWorker
        {
            private IJob m_job;
            public WorkItemBackgroundWorkerJobRunner(MxThreadPool pool, IJob job) : base(pool)
            {
                m_job = job;
                DoWork += new System.ComponentModel.DoWorkEventHandler(DoWorkHdlr);
            }

            /// <summary>
            /// sender is this worker, as raised by OnDoWork, so the cast holds. The job reports
            /// progress and sees cancellation through it.
            /// </summary>
            private void DoWorkHdlr(Object sender, DoWorkEventArgs e)
            {
                //if the argument is a background worker we call it otherwise just run
                m_job.DoJob((WorkItemBackgroundWorkerJobRunner)sender , e);
            }
        }

        //dummy job for test purposes
        private class TestWorkItem : IWorkItem
        {
            private int duration;
            private string text;
            public bool processed;
            private Exception ex;
            private bool cancelRequested;

            public TestWorkItem(int duration, string text)
            {
                this.duration = duration;
                this.text = text;
            }

            public void OnRun()
            {
                m_Logger.Debug("running test job: duration=" + duration + " :" + text);
                System.Threading.Thread.Sleep(duration);
                processed = true;
            }

            public void OnCompleted(Exception ex)
            {
                this.ex = ex;
                if (ex != null) {
                    m_Logger.Error("Exception encountered while running workItem.",  ex);
                }
            }

            /// <summary>
            /// Takes effect only before a pool thread dequeues the item. The flag is not read while
            /// OnRun sleeps.
            /// </summary>
            public void Cancel()
            {
                cancelRequested = true;
            }

            public bool isCancelRequested()
            {
                return cancelRequested;
            }

            public void OnCancel()
            {
                this.processed = false;
            }
        }

        //
        // *** methods of enclosing class
        //

        //list
        private BlockingQueue<IWorkItem> m_queue;
        /// <summary>
        /// Limit for starting threads on demand. The exception path can exceed it by one for a
        /// short time.
        /// </summary>
        private int m_maxThreadCount;

        //count of threads listening for items in the queue
        private volatile int m_ThreadCount = 0;
        //count of threads active running items on queue (either dequeued or because they have exited recently so 
        //perhaps an event is still to be processed)
        private volatile int m_activeThreadCount = 0;
        //true when shutting down
        private bool m_shutdown = false;


        /// <summary>
        /// idleThreadTimeoutMs goes to the queue. poolThreadMain treats a
        /// ThreadInterruptedException from Dequeue as shutdown when m_shutdown is set and as an
        /// idle timeout otherwise.
        /// </summary>
        public MxThreadPool(int maxThreadCount, int idleThreadTimeoutMs)
            : this(maxThreadCount, new BlockingQueue<IWorkItem>(idleThreadTimeoutMs))
        {

        }

        private MxThreadPool(int maxThreadCount, BlockingQueue<IWorkItem> queue)
        {
            m_maxThreadCount = maxThreadCount;
            m_queue = queue;

            // One listening thread exists from the start. More are started only when a thread
            // begins running an item or after a job throws, always under this same lock.
            lock (m_queue)
            {
                CreateAndStartThread();
            }
            m_Logger.Info("pool thread initialised. There are currently " + m_ThreadCount + " threads, and " + m_activeThreadCount + " active threads.");
        }

        /// <summary>
        /// The flag is set before the queue is shut down, so woken threads see m_shutdown and exit
        /// instead of treating the wake-up as an idle timeout.
        /// </summary>
        private void Shutdown()
        {
            m_Logger.Info("pool threads shutting down. There are currently " + m_ThreadCount + " threads, and " + m_activeThreadCount + " active threads.");
            m_shutdown = true;
            if (m_queue != null)
                m_queue.Shutdown();
        }

        public int GetAvailableThreads()
        {
            // For example, max 5 with 2 items running gives 3. This counts threads still allowed
            // to run items, not threads that currently exist.
            return m_maxThreadCount - m_activeThreadCount;
        }

        public int GetMaxThreads()
        {
            return m_maxThreadCount;
        }

        public int GetMinThreads()
        {
            // Matches the idle-exit rule, which keeps at least one thread alive until shutdown.
            return 1;
        }

        public void QueueUserWorkItem(WaitCallback callBack)
        {
            QueueUserWorkItem(callBack, null);
        }

        public void QueueUserWorkItem(WaitCallback callBack, object state)
        {
            QueueUserWorkItem(new WorkItemWaitCallback(callBack, state));
        }

        private void QueueUserWorkItem(IWorkItem workItem)
        {
            // Enqueue never starts a thread. A queued item waits for a thread that is already
            // listening.
            m_queue.Enqueue(workItem);
        }
   

        private Thread CreateAndStartThread()
        {
            // Counted before Start, so a check made under the caller's lock sees the new thread at
            // once, before it reaches Dequeue.
            Interlocked.Increment(ref m_ThreadCount);
            System.Threading.Thread thread = new Thread(poolThreadMain);
            // Background threads do not keep the process alive at exit.
            thread.IsBackground = true;
            m_Logger.Debug("pool thread created. There are now " + m_ThreadCount + " threads.");
            thread.Start();
            return thread;
        }


        private void poolThreadMain()
        {
            // Set only when the idle path has already decremented m_ThreadCount, so the finally
            // must not decrement it again.
            bool idleExit = false;

            try
            {
                m_Logger.Info("pool thread running. There are now " + m_ThreadCount + " threads.");
                while (true)
                {
                    IWorkItem workItem = null;

                    //
                    // *** Get next task
                    //
                    try
                    {
                        //get item from queue or die after idle timeout
                        workItem = m_queue.Dequeue();
                    }
                    catch (System.InvalidOperationException ex)
                    {
                        //we must be using a non blocking queue
                        m_Logger.Error("Exception encountered when reading from queue - have you used a non-blocking queue by mistake ?", ex);
                        throw;
                    }
                    catch (ThreadInterruptedException)
                    {
                        //will get this when we are asking to shutdown
                        if (m_shutdown)
                        {
                            //let finally kill us
                            m_Logger.Info("pool thread exiting due to shutdown. There are currently " + m_ThreadCount + " threads, and " + m_activeThreadCount + " active threads.");
                            break;
                        }
                        //or when max idle time has been exceeded
                        else
                        {
                            //not so easy to check if we can kill this thread because NO threads can start new threads on our queue.
                            // *** need to atomically check the pool status (count of active threads) and die plus reject anybody else trying to queue a item so they don't 
                            //die before our check of the active thread count. We will check how many threads are active and set the active thread counter
                            //immediately before returning so that from the perspective of the next thread we are definitely dead.

                            //at this point we check how many active threads we have remaining - if we have only 1 (us) then we exit - otherwise we must
                            //go again and wait for items queued from another thread. We let that thread die instead.

                            //make our decision to exit atomically so we get consistentcy on System.Threading.Interlocked.Decrement
                            //decrease thread count - dont do Thread.Abort as we want to kill unmanaged resources etc - when 
                            //the proc returns we should die
                            if (m_ThreadCount > m_activeThreadCount + 1)
                            {
                                // Exit only when at least one other thread is idle. For example, 3
                                // threads with 1 running gives 3 > 2, so this thread leaves; 2
                                // threads with 1 running gives 2 > 2, false, so it stays. The
                                // check is repeated under the lock that guards thread creation, so
                                // the two decisions cannot interleave.
                                lock (m_queue)
                                {
                                    //must be able to lock and nobody else must be active
                                    if (m_ThreadCount > m_activeThreadCount + 1)
                                    {
                                        m_Logger.Debug("idle pool thread exiting. There are currently " + m_ThreadCount + " threads, and " + m_activeThreadCount + " active threads.");
                                        // Decremented inside the lock, so the next thread to check
                                        // already sees this one gone.
                                        Interlocked.Decrement(ref m_ThreadCount);
                                        //let this one exit - dont decrement the activeThread count - our watcher will already have done it and has
                                        //already started another if required.
                                        idleExit = true;
                                        //let finally kill us
                                        break;
                                    }
                                }
                            }

                          //loop and wait again - we may have died but other threads could be still in the queue we are responsible for
                          m_Logger.Trace("Last idle pool thread waiting again. There are currently " + m_ThreadCount + " threads, and " + m_activeThreadCount + " active threads.");
                          // This thread stays as an idle listener and waits for the next item.
                          continue;
                        }

                    }

                    try
                    {
                        //
                        // ***run the task
                        //
                        int activeCount;
                        // With max 5: the only thread takes an item, active becomes 1, and 1 >= 1
                        // starts a second thread to listen. Once five exist no more are started,
                        // and extra items wait in the queue.
                        lock (m_queue)
                        {
                            //if it looks like we have saturated the pool, start another so a free one
                            //will be waiting when the queue is next fed
                            activeCount = Interlocked.Increment(ref m_activeThreadCount);
                            if ((m_ThreadCount < m_maxThreadCount) && (activeCount >= m_ThreadCount))
                            { 
                                CreateAndStartThread();
                            }
                        }

                        try
                        {
                            // Checked once here. Cancellation requested after OnRun has started is
                            // left to the item itself.
                            if (workItem.isCancelRequested())
                            {
                                m_Logger.Info("pool thread skipping cancelled workItem. There are currently " + m_ThreadCount + " threads, and " + m_activeThreadCount + " active threads.");
                                workItem.OnCancel();
                            }
                            else
                            {
                                m_Logger.Info("pool thread running workItem. There are currently " + m_ThreadCount + " threads, and " + m_activeThreadCount + " active threads.");

                                //invoke the item
                                workItem.OnRun();

                                //signal success
                                //complete with no error
                                workItem.OnCompleted(null);
                            }
                        }

                        //
                        // ***process exception if thrown job exit
                        //
                        catch (Exception ex)
                        {
                            //wrap worker method in try/catch so we can raise the completed event or terminate if unhandled
                            workItem.OnCompleted(ex); //signal job is complete with error

                            // A thread whose job threw always exits. Its replacement is started
                            // regardless of m_maxThreadCount, so m_ThreadCount can exceed the
                            // limit by one until this thread's finally runs.
                            m_Logger.Warn("pool thread about to exit because job threw an exception", ex);

                            //do Thread startup so we have something available whilst this thread collapses due to exit
                            lock (m_queue)
                            {
                                CreateAndStartThread();
                            }


                            //let finally kill us                       
                            break;
                        }
                    }
                    finally
                    {
                        //one less active thread
                        Interlocked.Decrement(ref m_activeThreadCount);
                    }
                }
            }
            finally
            {
                // Covers shutdown, a thrown job and a rethrown Dequeue exception. The idle path
                // has already decremented.
                if (!idleExit)
                {
                    Interlocked.Decrement(ref m_ThreadCount);
                }
                
                m_Logger.Info("pool thread thread exited. There are now " + m_ThreadCount + " threads.");
            }
        }

         /// <summary>
        /// Adapted From Pattern at: https://msdn.microsoft.com/en-us/library/bb385172.aspx
        /// </summary>
        public void Dispose()
        {
            // Disposing the instance from getInstance shuts down the pool that every worker from
            // createWorker and createJobRunner uses. No finalizer is declared, and Dispose(false)
            // does nothing.
            Dispose(true     /* disposing*/ );
            GC.SuppressFinalize(this);
        }

        /// <summary>
        /// adapted from https://msdn.microsoft.com/en-us/library/b1yfkh5e.aspx
        /// </summary>
        /// <param name="disposing"></param>
        protected virtual void Dispose(bool disposing)
        {
            if (disposing)
            {
                Shutdown();
            }
        }



        /// <summary>
        /// Manual self-check on its own pool with a 1 second idle timeout, not the shared pool. It
        /// depends on timing, and a failed condition throws ApplicationException through Assert.
        /// </summary>
        public static void test()
        {
            m_Logger.Debug("test:init");
            MxThreadPool pool = new MxThreadPool(5, 1000); //5 idle 1 second
            Thread.Sleep(100); //let one thread start and wait for jobs
            pool.QueueUserWorkItem(new TestWorkItem(100, "job1")); //one active job in queue
            Thread.Sleep(10000); //max 5 threads left idle after 10 seconds

            pool.QueueUserWorkItem(new TestWorkItem(100, "job1"));
            pool.QueueUserWorkItem(new TestWorkItem(100, "job2"));
            pool.QueueUserWorkItem(new TestWorkItem(100, "job3"));
            pool.QueueUserWorkItem(new TestWorkItem(100, "job4"));
            pool.QueueUserWorkItem(new TestWorkItem(100, "job5"));
            pool.QueueUserWorkItem(new TestWorkItem(100, "job6"));
            pool.QueueUserWorkItem(new TestWorkItem(100, "job7"));
            pool.QueueUserWorkItem(new TestWorkItem(100, "job8"));
            pool.QueueUserWorkItem(new TestWorkItem(100, "job9"));
            m_Logger.Debug("test:queued 9 jobs");
            Thread.Sleep(100);
            m_Logger.Debug("test:have " + pool.m_ThreadCount + " threads"); //expect max
            // Nine items of 100 ms each keep every thread busy, so all five threads exist.
            Assert(pool.m_ThreadCount == 5);
            Thread.Sleep(2000);
            m_Logger.Debug("test:have " + pool.m_ThreadCount + " threads"); //expect 1 after idle timeout
            // After 2 seconds with nothing queued, every thread above one has passed the 1 second
            // idle timeout and exited.
            Assert(pool.m_ThreadCount == 1);

            //now run a bunch of jobs 
            //each should run in sequence at about 250ms intervals
            //if not the thread pool has failed
            for (int i = 0; i < 10; i++)
            {
                TestWorkItem item = new TestWorkItem(100, "job " + (i + 10)); //100ms worker
                pool.QueueUserWorkItem(item);
                // The first item is cancelled right after queueing. The check passes only if the
                // listening thread has not dequeued it yet.
                if (i == 0)
                {
                    //cancel first job before its processed
                    item.Cancel();
                    Thread.Sleep(200); //let worker run
                    Assert(item.processed == false);
                }
                else
                {
                    Thread.Sleep(200); //let worker run
                    Assert(item.processed == true);// true because jobs should run sequentially with 1 thread and each job sleeping for 100ms
                }
            }

            m_Logger.Debug("test:shutdown");
            pool.Shutdown();

            Thread.Sleep(50);
            m_Logger.Debug("test:have " + pool.m_ThreadCount + " threads"); //expect 0 after shutdown
            // Expects the queue shutdown to wake and end every thread within 50 ms.
            Assert(pool.m_ThreadCount == 0);
            m_Logger.Debug("test:have " + pool.m_activeThreadCount + " activeThreadCount"); //expect 0 after shutdown
            Assert(pool.m_activeThreadCount == 0);
        }

        private static void Assert(bool condition)
        {
            if (!condition)
            { 
                throw new ApplicationException("unit test condition failed at this location");
            }
        }
    }
}
