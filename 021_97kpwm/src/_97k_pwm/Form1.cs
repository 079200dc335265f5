using System;
using System.Threading;
using System.Windows.Forms;
using System.Resources;
using PACDotNET;
using _97k_pwm.Properties;

namespace _97k_pwm
{
    /// <summary>
    /// PWM output test
    /// This program is a very simple which doesn't have any robust error checking or polish, but illustrates how to initialize and use the PWM outputs through the I2C driver
    /// </summary>
    public partial class Form1 : Form
    {
        #region declarations

        /// <summary>
        /// This object handles access to the 8KL pad module's DIO ports.
        /// </summary>
        DIO Dio = new DIO();

        /// <summary>
        /// This object handles access to the 97k pad module's I2C port.
        /// </summary>
        IIC I2C = new IIC();

        //Syntactic sugar for changing PWM values.  
        private int PWM { set { BeginInvoke(new EventHandler(delegate { Text = value.ToString(); })); } }

        // speed adjustment interval.  Will be converted to milliseconds 
        private double interval = 0.5;
        //step by which speed adjustments will be changed for each interval.  1-4095
        private ushort step = 2;
        //current PWM speed.  0-4095
        private ushort speed = 2000; 
        //direction indicator
        private bool increasing = true;  

        //switchs to turn pwm's on or off.
        ushort pwm1_Switch = 0x1;
        /// <summary>
        /// Bit written to the output control register of the second slave to switch its output on.
        /// </summary>
        ushort pwm3_Switch = 0x4;

        // duty cycle data buffers
        byte[] buffer_1 = new byte[2];
        byte[] buffer_3 = new byte[2];

        // timer interrupt handle
        private static System.Threading.Timer timer = null;
        // speed adjustment callback
        TimerCallback timerDelegate;

        // constants
        const int ACCESS_CONTROL_INDEX_ADDRESS = 0;
        const int ACCESS_CONTROL_DATA_ADDRESS = 1;
        /// <summary>
        /// set_duty_cycle writes both duty-cycle bytes in one two-byte transfer starting at the high
        /// address, with the low address following it.
        /// </summary>
        const int PWM_DUTY_CYCLE_H = 0x46;
        const int PWM_DUTY_CYCLE_L = 0x47;
        const int PWM_OUTPUT_CONTROL_ADDRESS = 0xF0;
        const int PWM1_SLAVE_ADDRESS = 0xBA;
        const int PWM3_SLAVE_ADDRESS = 0xBE;

        #endregion

        /// <summary>
        /// The 8KL pad modules use tcp socket 1025 for DCON communication.  Connects to module and perform necessary steps to initialize the I2C PWM outputs
        /// </summary>
        public Form1()
        {
            timerDelegate = new TimerCallback(pwm_handler);
            
            InitializeComponent();
            
          
            // The module is reached on the local loopback address, port 1025. A negative result
            // means no connection, so the bus is never initialized, but the form still opens.
            if (Dio.EthernetConnect("127.0.0.1", 1025) < 0)
                MessageBox.Show("Error: Check IP Address or network configuration\nand restart program");
            else
            {
                initialize_i2c();
            }
        }

        public void initialize_i2c()
        {
            // Each register is set by two writes to the same slave: the register address first,
            // then its value.
            I2C.Write(PWM1_SLAVE_ADDRESS, ACCESS_CONTROL_INDEX_ADDRESS);
            I2C.Write(PWM1_SLAVE_ADDRESS, ACCESS_CONTROL_DATA_ADDRESS); //setting access control mode to slave

            // Outputs stay off from startup until the timer first runs set_duty_cycle.
            I2C.Write(PWM1_SLAVE_ADDRESS, PWM_OUTPUT_CONTROL_ADDRESS);
            I2C.Write(PWM1_SLAVE_ADDRESS, 0); // turn of PWMs

            I2C.Write(PWM3_SLAVE_ADDRESS, ACCESS_CONTROL_INDEX_ADDRESS);
            I2C.Write(PWM3_SLAVE_ADDRESS, ACCESS_CONTROL_DATA_ADDRESS);//setting access control mode to slave

            I2C.Write(PWM3_SLAVE_ADDRESS, PWM_OUTPUT_CONTROL_ADDRESS);
            I2C.Write(PWM3_SLAVE_ADDRESS, 0);//turn off PWMs

        }

        /// <summary>
        /// This function starts or stops the PWM speed adjustment timer
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void PWMStart_CheckedChanged(object sender, EventArgs e)
        {
            if (PWMStart.Checked)
            {
                // Disposes any running timer first, so only one timer drives the outputs.
                stop_pwm();

                // Create a timer interrupt handle for PWM.
                timer = new System.Threading.Timer(timerDelegate, null, 0, (int)(interval * 1000));

                if (0 >= interval) interval = 0.1;
                if (0.1 > interval) interval = 0.1;
                if (10 < interval) interval = 10;
            }
            else
            {
                stop_pwm();
            }
        }

        /// <summary>
        /// Runs once per timer interval. It writes the current value, then moves it one step toward
        /// 4095 or 0, reversing direction at either end.
        /// </summary>
        private void pwm_handler(object state)
        {
            
            set_duty_cycle();

            // Keeps step below speed, so the ushort subtraction cannot drop below zero.
            // For example, at 2 with step 2, step becomes 1 and the next value is 1.
            if (speed <= step) step = 1;
            if (1 > step) step = 1;
            if (4095 < step) step = 4095;


            if (increasing && speed < 4095)
            {
                speed = (ushort)Math.Min(speed + step, 4095);
                if (4095 <= speed)
                    increasing = !increasing;
            }
            else if (!increasing && speed > 0)
            {
                speed = (ushort)(speed - step);

                // For a ushort this holds only at exactly 0.
                if (0 >= speed)
                    increasing = !increasing;
            } 
        }

        public void set_duty_cycle()
        {
       
            ushort pulsewidth_cycle = speed;


            const int PWM_DUTY_CYCLE_H_DATA = 0;
            const int PWM_DUTY_CYCLE_L_DATA = 1;


            buffer_1[PWM_DUTY_CYCLE_H_DATA] = (byte)((pulsewidth_cycle >> 4) & 0xFF);
            buffer_1[PWM_DUTY_CYCLE_L_DATA] = (byte)((pulsewidth_cycle << 4) & 0xF0);

            I2C.WriteFromBuffer(PWM1_SLAVE_ADDRESS, PWM_DUTY_CYCLE_H, 2, buffer_1);


            buffer_3[PWM_DUTY_CYCLE_H_DATA] = (byte)((pulsewidth_cycle >> 4) & 0xFF);
            buffer_3[PWM_DUTY_CYCLE_L_DATA] = (byte)((pulsewidth_cycle << 4) & 0xF0);

            I2C.WriteFromBuffer(PWM3_SLAVE_ADDRESS, PWM_DUTY_CYCLE_H, 2, buffer_3);

            // Outputs are enabled only after the new duty cycle is loaded.
            I2C.Write(PWM1_SLAVE_ADDRESS, PWM_OUTPUT_CONTROL_ADDRESS);
            I2C.Write(PWM1_SLAVE_ADDRESS, (byte)pwm1_Switch);

            I2C.Write(PWM3_SLAVE_ADDRESS, PWM_OUTPUT_CONTROL_ADDRESS);
            I2C.Write(PWM3_SLAVE_ADDRESS, (byte)pwm3_Switch);

            // Shows the value in the window title, set on the form's own thread.
            PWM = speed; // For display speed.
        }
        private void stop_pwm()
        {
            // Destory console timer interrupt handle
            if (timer != null)
            {
                // Setting the field to null makes later calls do nothing.
                timer.Dispose();
                timer = null;
            }
        }

 

    }

 
}
