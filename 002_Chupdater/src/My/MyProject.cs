/*
 * Supplies the My.Application, My.Computer and My.Forms entry points for the Chupdater namespace.
 * Each comes from a ThreadSafeObjectProvider, which creates its instance lazily and keeps one per
 * thread in a thread-static field, so two threads get separate objects. MyForms hands out the main
 * form and builds a new one when the cached form is null or already disposed. Reading
 * My.Forms.frmMain after that window has closed therefore yields a fresh form, not the dead one.
 */
namespace Chupdater.My
{
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Diagnostics;
using System.Runtime.InteropServices;
using System.Windows.Forms;

    [StandardModule, HideModuleName, GeneratedCode("MyTemplate", "8.0.0.0")]
    internal sealed class MyProject
    {
        private static readonly ThreadSafeObjectProvider<MyApplication> m_AppObjectProvider = new ThreadSafeObjectProvider<MyApplication>();
        private static readonly ThreadSafeObjectProvider<MyComputer> m_ComputerObjectProvider = new ThreadSafeObjectProvider<MyComputer>();
        /// <summary>
        /// Unlike the other two providers this field is not readonly, though it is used the same
        /// way.
        /// </summary>
        private static ThreadSafeObjectProvider<MyForms> m_MyFormsObjectProvider = new ThreadSafeObjectProvider<MyForms>();

        [HelpKeyword("My.Application")]
        internal static MyApplication Application
        {
            [DebuggerHidden]
            get
            {
                return m_AppObjectProvider.GetInstance;
            }
        }

        [HelpKeyword("My.Computer")]
        internal static MyComputer Computer
        {
            [DebuggerHidden]
            get
            {
                return m_ComputerObjectProvider.GetInstance;
            }
        }

        [HelpKeyword("My.Forms")]
        internal static MyForms Forms
        {
            [DebuggerHidden]
            get
            {
                return m_MyFormsObjectProvider.GetInstance;
            }
        }

        [EditorBrowsable(EditorBrowsableState.Never), MyGroupCollection("System.Windows.Forms.Form", "Create__Instance__", "Dispose__Instance__", "My.MyProject.Forms")]
        internal sealed class MyForms
        {
            /// <summary>
            /// Public backing field: setting it to null makes the next frmMain read build a new
            /// form.
            /// </summary>
            public frmMain m_frmMain;

            public frmMain frmMain
            {
                [DebuggerHidden]
                get
                {
                    // The result is stored back, so later reads return the same live form until it
                    // is disposed.
                    this.m_frmMain = Create__Instance__<frmMain>(this.m_frmMain);
                    return this.m_frmMain;
                }
            }

            [DebuggerHidden]
            private static T Create__Instance__<T>(T Instance) where T : Form, new()
            {
                // The null test comes first so that IsDisposed is read only on an existing form.
                if ((Instance == null) || Instance.IsDisposed)
                {
                    return Activator.CreateInstance<T>();
                }
                return Instance;
            }
        }

        [EditorBrowsable(EditorBrowsableState.Never), ComVisible(false)]
        internal sealed class ThreadSafeObjectProvider<T> where T : new()
        {
            /// <summary>
            /// ThreadStatic gives each thread, and each closed generic type, its own slot, so an
            /// initializer would run on one thread only; that is why the getter below creates the
            /// value lazily instead.
            /// </summary>
            [ThreadStatic]
            private static T m_ThreadStaticValue;

            internal T GetInstance
            {
                [DebuggerHidden]
                get
                {
                    if (m_ThreadStaticValue == null)
                    {
                        m_ThreadStaticValue = Activator.CreateInstance<T>();
                    }
                    return m_ThreadStaticValue;
                }
            }
        }
    }
}
