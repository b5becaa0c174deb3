using System;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Windows.Forms;
using Microsoft.WindowsAPICodePack.Taskbar;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;


namespace updater
{
    public partial class frmmain : Form
    {

        private WebClient client;
        private string theDOWNURL;
        private string theEXENAME;
        private string theMSG;
        private string theTEXT;
        public frmmain()
        {
            this.Load += frmmain_Load;
            this.client = new WebClient();
            InitializeComponent();
        }

        private void frmmain_Load(object sender, EventArgs e)
        {
            this.client.DownloadProgressChanged += this.client_ProgressChanged;
            this.client.DownloadFileCompleted += this.client_DownloadCompleted;

            this.Show();
            TaskbarManager.Instance.SetProgressState(TaskbarProgressBarState.Normal);

            theDOWNURL = getPref("url");
            theEXENAME = getPref("exe");
            theMSG = getPref("msg");
            theTEXT = getPref("text");

            if (theDOWNURL == "" || theEXENAME == "" || theMSG == "" || !isInsideDocuments(theEXENAME))
            {
                MessageBox.Show("필요한 정보가 누락되어 있습니다.", "정보 오류", MessageBoxButtons.OK, MessageBoxIcon.Error);
                ProjectData.EndApp();
            }
            thelabel.Text = theTEXT;
            MessageBox.Show(theMSG, "메세지", MessageBoxButtons.OK, MessageBoxIcon.Information);
            startDownload();
        }

        void startDownload()
        {
            if (this.client.IsBusy == false)
            {
                this.client.DownloadFileAsync(new Uri(theDOWNURL), Environment.GetFolderPath(Environment.SpecialFolder.Personal) + @"\" + theEXENAME);
            }
            else
            {
                MessageBox.Show("이미 다운로드 중입니다..", "알림", MessageBoxButtons.OK, MessageBoxIcon.Warning);
            }
        }

        void client_ProgressChanged(object sender, DownloadProgressChangedEventArgs e)
        {
            pbar.Value = e.ProgressPercentage;
            labprogress.Text = (e.BytesReceived / 1024) + "/" + (e.TotalBytesToReceive / 1024) + " KB";
            TaskbarManager.Instance.SetProgressValue(e.ProgressPercentage, 100);
        }

        void client_DownloadCompleted(object sender, AsyncCompletedEventArgs e)
        {
            try
            {
                if (e.Cancelled || e.Error != null)
                {
                    MessageBox.Show("다운로드에 실패하였습니다.\r\n인터넷 연결에 문제가 있거나 서버와 접속되지 못하였습니다.", "알림", MessageBoxButtons.OK, MessageBoxIcon.Error);

                    ProjectData.EndApp();
                }
                else
                {
                    // Download Complete
                    File.Delete(Environment.GetFolderPath(Environment.SpecialFolder.Personal) + @"\updater.ini");
                    Process.Start(Environment.GetFolderPath(Environment.SpecialFolder.Personal) + @"\" + theEXENAME);

                    ProjectData.EndApp();
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show("다운로드를 완료하였으나 실행에 실패하였습니다.\r\n[내 문서 : " + Environment.GetFolderPath(Environment.SpecialFolder.Personal) + @"] 에서 [" + theEXENAME + @"] 을 실행해 주세요.", "오류", MessageBoxButtons.OK, MessageBoxIcon.Error);
            }
        }

        string getPref(object prefName)
        {
            string tempVal = default(string);

            try
            {
                string str = File.ReadAllText(Environment.GetFolderPath(Environment.SpecialFolder.Personal) + @"\updater.ini");

                var split = str.Split(new[] { "\r\n" }, StringSplitOptions.None);

                foreach (var iteminSplit in split)
                {
                    string[] spt = iteminSplit.Split('=');

                    if (spt[0].Trim().ToUpper() == prefName.ToString().Trim().ToUpper())
                    {
                        tempVal = spt[1].Trim().TrimStart().TrimEnd();
                        break;
                    }
                    else
                    {
                        tempVal = "";
                    }
                }
            }
            catch (Exception ex)
            {
                MessageBox.Show("업데이트를 진행할 정보 파일이 누락되었습니다.", "오류", MessageBoxButtons.OK, MessageBoxIcon.Error);
                ProjectData.EndApp();
            }
            return tempVal;
        }

        private bool isInsideDocuments(string fileName)
        {
            try
            {
                string baseDir = Path.GetFullPath(Environment.GetFolderPath(Environment.SpecialFolder.Personal)).TrimEnd(Path.DirectorySeparatorChar) + Path.DirectorySeparatorChar;
                string fullPath = Path.GetFullPath(baseDir + fileName);
                return fullPath.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase);
            }
            catch (Exception)
            {
                return false;
            }
        }

        private void pbar_Click(object sender, EventArgs e)
        {

        }
    }
}
