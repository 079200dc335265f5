using System;
using System.Windows.Forms;

namespace pac_i8017H_Dotnet
{
	public partial class Form1 : System.Windows.Forms.Form
	{
		private string[] typeStr = new string[5];
		private string[] slotStr = new string[8];
		private string[] jumperStr = new string[2]; 
		public Form1()
		{
			//
			// Set the Str of inputrange
			//
			typeStr[0] = "Voltage +/- 10.0 V ";
			typeStr[1] = "Voltage +/-  5.0 V ";
			typeStr[2] = "Voltage +/-  2.5 V ";
			typeStr[3] = "Voltage +/-  1.25 V ";
			typeStr[4] = "Voltage +/- 20.0 mA ";
			//
			// slot Str of i-8017HW
			//
			slotStr[0] =  "Slot 0";
			slotStr[1] =  "Slot 1";
			slotStr[2] =  "Slot 2";
			slotStr[3] =  "Slot 3";
			slotStr[4] =  "Slot 4";
			slotStr[5] =  "Slot 5";
			slotStr[6] =  "Slot 6";
			slotStr[7] =  "Slot 7";
			//
			// Jumper string
			jumperStr[0] = "Differential";
			jumperStr[1] = "Single Ended";
			//
			InitializeComponent();

		}

		private void Form1_Load(object sender, System.EventArgs e)
		{
			int i ;
			//
			// Add the input range of i-8017HW to ComboBox
			//
			for(i=0;i<5;i++)
			{ 
			   cboRange.Items.Add(typeStr[i]);
			}
			for(i=0;i<8;i++)
			{
				cboSlotIndex.Items.Add(slotStr[i]);
			}
		}

		private void btnAI_Click(object sender, System.EventArgs e)
		{
			int slt_id, range;
			int  ch_i;
			short  SEJ=0;
			short  hex_data=0,  firmware=0;
			int  nmax;
			TextBox[] txtAI={txtAI00,txtAI01,txtAI02,txtAI03,txtAI04,txtAI05,
								   txtAI06,txtAI07,txtAI08,txtAI09,txtAI10,txtAI11,
								   txtAI12,txtAI13,txtAI14,txtAI15};
			//
			float volt;
			string   valueS;

			slt_id =  cboSlotIndex.SelectedIndex;
			if (slt_id < 0 || cboRange.SelectedIndex < 0 || pac8017HWNet.pac8017HW.Init(slt_id) != 0)
			{
				MessageBox.Show("Select the input range and a slot that holds an I-8017HW");
				return;
			}
			txtLibVer.Text = string.Format("{0:X4}",pac8017HWNet.pac8017HW.LibVersion()); 
			txtLibDate.Text = pac8017HWNet.pac8017HW.LibDate();
			pac8017HWNet.pac8017HW.FirmwareVersion(slt_id, ref firmware); 
			txtFirmware.Text = string.Format("{0:X4}",firmware);
			// Read Jump 
			//  jumper  = 0 , A8017HW is in Differential input mode
			//  jumper  = 1 , A8017HW is in single-ended input mode 

			pac8017HWNet.pac8017HW.SingleEndJumper( slt_id, ref SEJ); 
			// SEJ indexes jumperStr directly, so any value other than 0 or 1 from the driver would
			// throw IndexOutOfRangeException.
			txtJumper.Text = jumperStr[SEJ];

			// Single-ended wiring gives 16 channels and differential gives 8; nmax also bounds the
			// txtAI index, which has 16 boxes.
			if(SEJ == 1)
				nmax = 16;
			else
				nmax = 8;


			// The range code is the combo position, so typeStr order must match the driver's range
			// numbering.
			range = cboRange.SelectedIndex;
			volt=0;
			valueS="";
			//
			// Read  Slot  Analog input value 
			//
			// Read	Analog input  into float or hex
			//	Reads an floating-point number from the specified analog input channel of the i-8017HW module
			// 
			// slt_id :	Slot of i-8017HW
			// ch_i	  :	Analog input numbe { 0~7} or { 0~F } ( 8 , or 16 channel input)
			// range :	Analog Input Range        

			// ReadAI requires float or short
			for( ch_i =0; ch_i<nmax;ch_i++)
			{
				// Only the float radio is tested; anything else takes the hex path.
				if(frdo.Checked == true)    
				{
					pac8017HWNet.pac8017HW.ReadAI(slt_id, ch_i, range, ref volt); 
					// For example, 1.5 V shows as "01.500" and -2.25 V as "-02.250".
					valueS = string.Format("{0:00.000}", volt);
					txtAI[ch_i].Text = valueS;
				}
				else
				{
					pac8017HWNet.pac8017HW.ReadAIHex(slt_id, ch_i, range, ref hex_data); 
					// X4 on a negative short prints its two's-complement bits, so -1 shows as
					// "FFFF".
					valueS = string.Format("{0:X4}",hex_data);
					txtAI[ch_i].Text = valueS;
				}
		   }
		}

		private void btnExit_Click(object sender, System.EventArgs e)
		{
			// End Program
			Application.Exit();
		}
	}
}
