' Fills in derived lab results in the DataTable bound to Dgv, checks white-cell differential
' totals, and loads report footer settings. Each validate_ function exits at once when
' Dgv.DataSource is Nothing. Otherwise it finds rows by their trimmed "tname", reads numbers from
' "tresult" with Val (which gives 0 for text with no leading number), and computes the derived
' values. It then writes them back as text into the matching rows of the same table. Status is
' shown through labmsg1's colours and text, and error paths also set LabMsg.Tag to "error". The
' ChkAuto handler calls auto_calc when the box is checked.
Imports obratec.ODBCCLayer.CLayer
Imports obratec.lab_res
Partial Public Class FrmResults
    Inherits System.Windows.Forms.Form

#Region "auto calc lipid pp."
  ''' <summary>
  ''' Derives VLDL as TG/5 and LDL as TC minus (HDL plus VLDL), then fills the VLDL, LDL and ratio
  ''' rows. For example, TC 200, TG 150 and HDL 50 give VLDL 30, LDL 120, TC/HDL 4 (shown as "4.0"),
  ''' LDL/HDL 2.4 and TG/HDL 3. If an input row is missing, its value stays 0 and the formulas still
  ''' run with it.
  ''' </summary>
  Function validate_lipid() As Boolean
    Dim d_t As DataTable = Dgv.DataSource
    If d_t Is Nothing Then Exit Function
    Dim i As Integer
    Dim d_r As DataRow
    'tc
    Dim tc As Single
    'ldl
    Dim ldl As Single
    Dim hdl As Single
    Dim ratio As Single
    Dim vldl As Single
    Dim tg As Single
    Try

      ' The first pass only reads, and if several rows share a name, the last one wins.
      For i = 0 To d_t.Rows.Count - 1
        d_r = d_t.Rows(i)

        If Trim(d_r("tname")) = "Total Cholesterol" Then
          tc = Val(d_r("tresult"))
        End If

        If Trim(d_r("tname")) = "Triglycerides" Then
          tg = Val(d_r("tresult"))
        End If

        If Trim(d_r("tname")) = "HDL Cholesterol" Then
          hdl = Val(d_r("tresult"))
        End If

      Next
    Catch ex As Exception
      ' A failure while reading marks the panel as incomplete and exits before any row is changed.
      labmsg1.ForeColor = Color.White
      labmsg1.BackColor = Color.Red
      labmsg1.Text = "Incomplete :"
      LabMsg.Tag = "error"
      Exit Function
    End Try

    vldl = tg / 5

    ldl = tc - (hdl + vldl)

    ' The second pass writes results, rounded to 2 places and formatted with "#0.0#" to keep one
    ' or two decimals: 3.456 becomes "3.46" and 30 becomes "30.0".
    For i = 0 To d_t.Rows.Count - 1
      d_r = d_t.Rows(i)

      If Trim(d_r("tname")) = "VLDL Cholesterol" Then
        d_r("tresult") = Format(Math.Round(vldl, 2), "#0.0#")
      End If

      If Trim(d_r("tname")) = "LDL Cholesterol" Then
        d_r("tresult") = Format(Math.Round(ldl, 2), "#0.0#")
      End If

      'chol/ hdl
      If Trim(d_r("tname")) = "Total/HDL Ratio" Or Trim(d_r("tname")) = "TC/HDL Ratio" Then
        ' Ratio rows are set to "-" first and overwritten only when both TC and HDL are above
        ' zero, which also keeps the division by HDL away from zero. Both the "Total/HDL Ratio"
        ' and "TC/HDL Ratio" names are accepted.
        d_r("tresult") = "-"
        If tc > 0 And hdl > 0 Then
          ratio = tc / hdl
          d_r("tresult") = Format(Math.Round(ratio, 2), "#0.0#")
        End If
      End If

      ' Uses the derived LDL from above, under the same TC and HDL guard as the other ratios.
      If Trim(d_r("tname")) = "LDL/HDL Ratio" Then
        d_r("tresult") = "-"
        If tc > 0 And hdl > 0 Then
          ratio = ldl / hdl
          d_r("tresult") = Format(Math.Round(ratio, 2), "#0.0#")
        End If
      End If

      If Trim(d_r("tname")) = "TG/HDL Ratio" Then
        d_r("tresult") = "-"
        If tc > 0 And hdl > 0 Then
          ratio = tg / hdl
          d_r("tresult") = Format(Math.Round(ratio, 2), "#0.0#")
        End If
      End If

    Next


  End Function
#End Region

#Region "auto calc blood re. percentage"
  ''' <summary>
  ''' Sums the six white-cell percentages and flags the result unless they add to exactly 100; it
  ''' writes nothing to the table. The values go into Integer variables, so a result such as "32.6"
  ''' is rounded to 33 before summing.
  ''' </summary>
  Function validate_bloodre() As Boolean
    Dim d_t As DataTable = Dgv.DataSource
    If d_t Is Nothing Then Exit Function
    Dim i As Integer
    Dim d_r As DataRow
    'lym , base, mono, eos, neu, poly
    Dim lym, base, mono, eos, neu, poly, total As Integer
    Try

      For i = 0 To d_t.Rows.Count - 1
        d_r = d_t.Rows(i)

        If Trim(d_r("tname")) = "Lymphocytes" Then
          lym = Val(d_r("tresult"))
        End If

        If Trim(d_r("tname")) = "Basophils" Then
          base = Val(d_r("tresult"))
        End If

        If Trim(d_r("tname")) = "Monocytes" Then
          mono = Val(d_r("tresult"))
        End If

        If Trim(d_r("tname")) = "Eosinophils" Then
          eos = Val(d_r("tresult"))
        End If

        If Trim(d_r("tname")) = "Neutrophils" Then
          neu = Val(d_r("tresult"))
        End If

        If Trim(d_r("tname")) = "Polymorphs" Then
          poly = Val(d_r("tresult"))
        End If

        ' The running total is recomputed on every row, so after the loop it holds the sum of the
        ' last value found for each cell type.
        total = lym + base + mono + neu + poly + eos
      Next
    Catch : End Try

    ' Exceptions in the loop are ignored, so this check uses the total reached so far. For
    ' example, 60+30+5+3+2 = 100 shows the green success message, while a sum of 99 shows "Error:
    ' Total :99" in red.
    If total <> 100 Then
      labmsg1.ForeColor = Color.White
      labmsg1.BackColor = Color.Red
      labmsg1.Text = "Error: Total :" & total
      LabMsg.Tag = "error"
    Else
      labmsg1.ForeColor = Color.White
      labmsg1.BackColor = Color.DarkGreen
      labmsg1.Text = "Success: Total :100"
    End If

  End Function
#End Region

#Region "auto calc diff.count percentage"
  ''' <summary>
  ''' Performs the same check as validate_bloodre, over the same six names and with the same
  ''' messages.
  ''' </summary>
  Function validate_diffcount() As Boolean
    Dim d_t As DataTable = Dgv.DataSource
    If d_t Is Nothing Then Exit Function
    Dim i As Integer
    Dim d_r As DataRow
    'lym , base, mono, eos, neu, poly
    Dim lym, base, mono, eos, neu, poly, total As Integer
    Try

      For i = 0 To d_t.Rows.Count - 1
        d_r = d_t.Rows(i)

        If Trim(d_r("tname")) = "Lymphocytes" Then
          lym = Val(d_r("tresult"))
        End If

        If Trim(d_r("tname")) = "Basophils" Then
          base = Val(d_r("tresult"))
        End If

        If Trim(d_r("tname")) = "Monocytes" Then
          mono = Val(d_r("tresult"))
        End If

        If Trim(d_r("tname")) = "Eosinophils" Then
          eos = Val(d_r("tresult"))
        End If

        If Trim(d_r("tname")) = "Neutrophils" Then
          neu = Val(d_r("tresult"))
        End If

        If Trim(d_r("tname")) = "Polymorphs" Then
          poly = Val(d_r("tresult"))
        End If

        total = lym + base + mono + neu + poly + eos
      Next
    Catch : End Try

    If total <> 100 Then
      labmsg1.ForeColor = Color.White
      labmsg1.BackColor = Color.Red
      labmsg1.Text = "Error: Total :" & total
      LabMsg.Tag = "error"
    Else
      labmsg1.ForeColor = Color.White
      labmsg1.BackColor = Color.DarkGreen
      labmsg1.Text = "Success: Total :100"
    End If


  End Function
#End Region

#Region "auto calc cbc heamoglobin"
  ''' <summary>
  ''' Performs the differential total check and derives red-cell indices from haemoglobin: RBC =
  ''' Hb/3 and PCV = Hb*3, then MCV = PCV*10/RBC, MCH = Hb*10/RBC and MCHC = Hb*100/PCV. For
  ''' example, Hb 12 gives RBC 4, PCV 36, MCV 90, MCH 30 and MCHC 33.33. Haemoglobin and PCV names
  ''' are matched case-insensitively.
  ''' </summary>
  Function validate_cbc() As Boolean
    Dim d_t As DataTable = Dgv.DataSource
    If d_t Is Nothing Then Exit Function
    Dim i As Integer
    Dim d_r As DataRow
    'lym , base, mono, eos, neu, poly
    Dim lym, base, mono, eos, neu, poly, total As Integer
    Dim hb As Single
    Dim pcv As Single

    'cbc
    Dim rbc As Single
    Dim mcv As Single
    Dim mch As Single
    Dim mchc As Single
    Try

      For i = 0 To d_t.Rows.Count - 1
        d_r = d_t.Rows(i)

        If Trim(d_r("tname")) = "Lymphocytes" Then
          lym = Val(d_r("tresult"))
        End If

        If Trim(d_r("tname")) = "Basophils" Then
          base = Val(d_r("tresult"))
        End If

        If Trim(d_r("tname")) = "Monocytes" Then
          mono = Val(d_r("tresult"))
        End If

        If Trim(d_r("tname")) = "Eosinophils" Then
          eos = Val(d_r("tresult"))
        End If

        If Trim(d_r("tname")) = "Neutrophils" Then
          neu = Val(d_r("tresult"))
        End If

        If Trim(d_r("tname")) = "Polymorphs" Then
          poly = Val(d_r("tresult"))
        End If

        total = lym + base + mono + neu + eos + poly

        'if pcv ref.range given according to hb value , then add for output as pcv else remove
        If Trim(d_r("tname")).ToLower = "haematocrit(pcv)" Then
          pcv = Val(d_r("tresult"))
        End If

        If Trim(d_r("tname")).ToLower = "pcv" Then
          pcv = Val(d_r("tresult"))
        End If

        If Trim(d_r("tname")).ToLower = "haemoglobin" Or Trim(d_r("tname")).ToLower = "hb" Then
          hb = Val(d_r("tresult"))
        End If

        ' The indices are recomputed on every row from the Hb seen so far, so the final values use
        ' the last Hb found. The zero checks stop an Hb of 0 from dividing by zero, which leaves
        ' the indices at 0.
        rbc = hb / 3
        pcv = hb * 3
        If rbc <> 0 Then
          mcv = pcv * 10.0 / rbc
        End If
        If rbc <> 0 Then
          mch = hb * 10.0 / rbc
        End If
        If pcv <> 0 Then
          mchc = hb * 100.0 / pcv

        End If
      Next
    Catch ex As Exception
      labmsg1.ForeColor = Color.White
      labmsg1.BackColor = Color.Red
      labmsg1.Text = "Incomplete :"
      LabMsg.Tag = "error"
      Exit Function
    End Try

    ' Rows are written only after the read loop succeeds, because a read failure exits before
    ' anything is changed.
    For i = 0 To d_t.Rows.Count - 1
      d_r = d_t.Rows(i)
      If Trim(d_r("tname")).ToLower = "rbc count" Or Trim(d_r("tname")).Trim.ToLower = "rbc" Then
        d_r("tresult") = Format(Math.Round(rbc, 2), "#0.0#")
      End If

      'if pcv
      If Trim(d_r("tname")).ToLower = "haematocrit(pcv)" Or Trim(d_r("tname")).ToLower = "pcv" Then
        d_r("tresult") = Format(Math.Round(pcv, 2), "#0.0#")
      End If

      If Trim(d_r("tname")) = "MCV" Then
        d_r("tresult") = Format(Math.Round(mcv, 2), "#0.0#")
      End If

      If Trim(d_r("tname")) = "MCH" Then
        d_r("tresult") = Format(Math.Round(mch, 2), "#0.0#")
      End If

      If Trim(d_r("tname")) = "MCHC" Then
        d_r("tresult") = Format(Math.Round(mchc, 2), "#0.0#")
      End If
    Next

    ' The differential check runs last, so the index rows are filled even when the total is not
    ' 100.
    If total <> 100 Then
      labmsg1.ForeColor = Color.White
      labmsg1.BackColor = Color.Red
      labmsg1.Text = "Error: Total :" & total
      LabMsg.Tag = "error"
    Else
      labmsg1.ForeColor = Color.White
      labmsg1.BackColor = Color.DarkGreen
      labmsg1.Text = "Success: Total :100"
    End If

  End Function
#End Region

#Region "auto calc 24urine pp."
  ''' <summary>
  ''' Computes 24-hour urine protein as volume times protein divided by 100000 and writes it to the
  ''' "24 Hr Urine Protein" row, comparing names case-insensitively. For example, volume 1500 and
  ''' protein 20 give 0.3, shown as "0.3".
  ''' </summary>
  Function validate_24Urine() As Boolean
    Dim d_t As DataTable = Dgv.DataSource
    If d_t Is Nothing Then Exit Function
    Dim i As Integer
    Dim d_r As DataRow
    'protein , volume
    Dim pro, vol As Single
    Dim urineProtein24h As Single
    Try

      For i = 0 To d_t.Rows.Count - 1
        d_r = d_t.Rows(i)

        If Trim(d_r("tname")).ToUpper = "Urine Volume".ToUpper Then
          vol = Val(d_r("tresult"))
        End If

        If Trim(d_r("tname")).ToUpper = "Protein".ToUpper Then
          pro = Val(d_r("tresult"))
        End If

      Next
    Catch ex As Exception
      labmsg1.ForeColor = Color.White
      labmsg1.BackColor = Color.Red
      labmsg1.Text = "Incomplete :"
      LabMsg.Tag = "error"
      Exit Function
    End Try

    ' If either input is zero, negative or missing, the value stays 0 and the row is still written
    ' as "0.0".
    If pro > 0 And vol > 0 Then
      urineProtein24h = vol * pro / (100 * 1000)
    End If

    For i = 0 To d_t.Rows.Count - 1
      d_r = d_t.Rows(i)

      If Trim(d_r("tname")).ToUpper = "24 Hr Urine Protein".ToUpper Then
        d_r("tresult") = Format(Math.Round(urineProtein24h, 2), "#0.0#")
      End If

    Next


  End Function
#End Region

#Region "auto calc glu pp."
  ''' <summary>
  ''' Converts an HbA1c result to estimated average glucose with eAG = 28.7 * HbA1c - 46.7,
  ''' accepting five spellings of the HbA1c test name. For example, 7 gives 154.2, shown as "154.2".
  ''' </summary>
  Function validate_hba1c() As Boolean
    Dim d_t As DataTable = Dgv.DataSource
    If d_t Is Nothing Then Exit Function
    Dim i As Integer
    Dim d_r As DataRow
    Dim x As Single
    'urine glu , blood glu
    Dim eag As Single
    Dim valid As Boolean = False

    Try

      ' The last matching HbA1c row wins, and exceptions are ignored, keeping whatever was read
      ' before them.
      For i = 0 To d_t.Rows.Count - 1
        d_r = d_t.Rows(i)

        If Trim(d_r("tname")).ToUpper = "HbA1C (TURBILATEX Method)".ToUpper Then
          x = Val(d_r("tresult"))
          eag = 28.7 * x - 46.7
          valid = True
        ElseIf Trim(d_r("tname")).ToUpper = "HbA1C(TURBILATEX Method)".ToUpper Then
          x = Val(d_r("tresult"))
          eag = 28.7 * x - 46.7
          valid = True
        ElseIf Trim(d_r("tname")).ToUpper = "HbA1C (NEPHELOMETRIC)".ToUpper Then
          x = Val(d_r("tresult"))
          eag = 28.7 * x - 46.7
          valid = True
        ElseIf Trim(d_r("tname")).ToUpper = "HbA1C(NEPHELOMETRIC)".ToUpper Then
          x = Val(d_r("tresult"))
          eag = 28.7 * x - 46.7
          valid = True
        ElseIf Trim(d_r("tname")).ToUpper = "HbA1C".ToUpper Then
          x = Val(d_r("tresult"))
          eag = 28.7 * x - 46.7
          valid = True
        End If


      Next
    Catch ex As Exception

    End Try

    ' valid is set only when an HbA1c row was found, so without one the eAG rows are left as they
    ' are.
    If valid Then
      For i = 0 To d_t.Rows.Count - 1
        d_r = d_t.Rows(i)

        If Trim(d_r("tname")).ToLower = "Estimated Average Glucose(eAG)".ToLower Then
          d_r("tresult") = Format(Math.Round(eag, 2), "#0.0#")
        ElseIf Trim(d_r("tname")).ToLower = "Estimated Average Glucose".ToLower Then
          d_r("tresult") = Format(Math.Round(eag, 2), "#0.0#")
        End If

      Next
    End If

  End Function
#End Region

#Region "load global result setting"
  ''' <summary>
  ''' Reads three footer texts and a height from result_settings, one row per item_name, into ctech,
  ''' ltech, bf and f_height. A missing row gives "-" for a text and 3261 for the height.
  ''' </summary>
  Public Sub load_res_set()
    Dim d_r As DataRow = getDataRow("select * from result_settings where item_name='right_footer'")
    If d_r IsNot Nothing Then
      ctech = d_r.Item("item_text").ToString
    Else
      ctech = "-"
    End If

    d_r = getDataRow("select * from result_settings where item_name='middle_footer'")
    If d_r IsNot Nothing Then
      ltech = d_r.Item("item_text").ToString
    Else
      ltech = "-"
    End If

    d_r = getDataRow("select * from result_settings where item_name='bottom_footer'")
    If d_r IsNot Nothing Then
      bf = d_r.Item("item_text").ToString
    Else
      bf = "-"
    End If

    ' The height is taken from the item_y column, not from item_text like the footer texts.
    d_r = getDataRow("select * from result_settings where item_name='height'")
    If d_r IsNot Nothing Then
      f_height = d_r.Item("item_y")
    Else
      f_height = 3261
    End If

  End Sub

#End Region

  ''' <summary>
  ''' Runs auto_calc each time the box becomes checked; unchecking only changes the box's text.
  ''' </summary>
  Private Sub ChkAuto_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles ChkAuto.CheckedChanged
    If ChkAuto.Checked Then
      auto_calc()

      ChkAuto.Text = "Calc ON"
    Else
      ChkAuto.Text = "Calc OFF"

    End If
  End Sub

End Class
