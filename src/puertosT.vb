''' <summary>
''' Shows the serial port names, plus extra choices that depend on the device type in lbldiposi, and
''' writes the chosen one back to the setup form. Picking a list entry copies it into lbltoshow.
''' Button2 or a double-click then runs loagrego, which stores the value in that device's setup
''' field, refills the shared port and model builders, and tests the device. Load reads lbldiposi
''' and lblademas, so both are expected to be set before the form is shown.
''' </summary>
Public Class puertosT

    Private Sub puertosT_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.lbltoshow.Text = ""
        Dim pdsp As Integer = My.Computer.Ports.SerialPortNames.Count
        Me.list1.Items.Clear()
        Dim p As Integer
        For p = 0 To pdsp - 1
            Me.list1.Items.Add(My.Computer.Ports.SerialPortNames(p))
        Next
        ' "Gaveta" also offers the non-fiscal printer entry, and lblademas adds one more entry for
        ' Gaveta and Display when it is not empty.
        If lbldiposi.Text = "Gaveta" Then
            Me.list1.Items.Add("Mediante Impresora NO FISCAL")
            If Me.lblademas.Text <> "" Then
                Me.list1.Items.Add(Me.lblademas.Text)
            End If
        ElseIf lbldiposi.Text = "Display" Then
            If Me.lblademas.Text <> "" Then
                Me.list1.Items.Add(Me.lblademas.Text)
            End If
        ElseIf lbldiposi.Text = "Impresora Fiscal" Then
            ' USB is offered only for the three named models, and IP only for the Devtech one, so
            ' that model gets both entries.
            If setup.cmfacturaaqui.Text = "Impresora Fiscal Bematech MP-4000" Or
               setup.cmfacturaaqui.Text = "Impresora Fiscal Bematech MP-2100" Or
               setup.cmfacturaaqui.Text = "Impresora Fiscal Devtech DTP-80I" Then
                Me.list1.Items.Add("USB")
            End If
            If setup.cmfacturaaqui.Text = "Impresora Fiscal Devtech DTP-80I" Then
                Me.list1.Items.Add("IP")
            End If
        End If

    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub loagrego()
        ' With nothing selected, no setting changes and the form stays open.
        If Me.lbltoshow.Text = "" Then
            Exit Sub
        End If
        Select Case Me.lbldiposi.Text
            Case "Display"
                Restaurant.setup.txtpuertodisplay.Text = Me.lbltoshow.Text
                ' Setting Length to 0 empties the shared builder first, so it holds only the new
                ' port instead of the old value with the new one appended.
                DisPuerto.Length = 0 : DisPuerto.Append(Me.lbltoshow.Text)
                DisTipo.Length = 0 : DisTipo.Append(Restaurant.setup.cmbdisplay.Text)
                DisplayLCD("Probando Display", "Puerto = " & Me.lbltoshow.Text & ":")
            Case "Gaveta"
                Restaurant.setup.txtpuertogaveta.Text = Me.lbltoshow.Text
                GavPuerto.Length = 0 : GavPuerto.Append(Restaurant.setup.txtpuertogaveta.Text)
                GavTipo.Length = 0 : GavTipo.Append(Restaurant.setup.cmbgavetamodelo.Text)
                GavetaOpenIt(1)
            Case "Impresora Fiscal"
                ' The fiscal printer only gets its setup field; no shared builder is refilled and
                ' no test runs.
                Restaurant.setup.Txtpuertoprinter.Text = Me.lbltoshow.Text
            Case "Balanza digital"
                Restaurant.setup.txtpuertobalanza.Text = Me.lbltoshow.Text
                BalPuerto.Length = 0 : BalPuerto.Append(Restaurant.setup.txtpuertobalanza.Text)
                BalTipo.Length = 0 : BalTipo.Append(Restaurant.setup.cmbbalanzadigital.Text)
                ' "X" is a communication error and returns early, leaving the form open. "" is a
                ' timeout, "XI" means unlevel or below zero, and any other value is shown as the
                ' weight in kg.
                Dim datos As String = BalanzaNumber()
                If datos = "X" Then
                    MsgBox("¡Error en la comunicación con la Balanza!", MsgBoxStyle.Exclamation, "Error en Comunicación")
                    Exit Sub
                End If
                If datos = "" Then
                    MsgBox("Tiempo de respuesta agotado para la solicitud." & vbNewLine _
                           & "Verificar que la balanza este encendida." & vbNewLine _
                           & "Verificar la conexión Balanza-PC.", MsgBoxStyle.Critical, "Error de Respuesta")
                ElseIf datos = "XI" Then
                    MsgBox("¡Balanza Desnivelada o con Peso Inferior a Cero!", MsgBoxStyle.Critical, "Error de Datos")
                Else
                    MsgBox("Peso detectado " & (datos) & " Kg", MsgBoxStyle.Information, "Respuesta Satisfactoria")
                End If
        End Select
        ' Every other path reaches this point, including the scale timeout and "XI" cases and an
        ' unmatched device type.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        loagrego() : Exit Sub
    End Sub

    Private Sub list1_DoubleClick(sender As Object, e As EventArgs) Handles list1.DoubleClick
        Call loagrego() : Exit Sub
    End Sub

    Private Sub list1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles list1.SelectedIndexChanged
        ' Clearing the selection leaves lbltoshow empty, so loagrego then does nothing.
        Me.lbltoshow.Text = Me.list1.SelectedItem
    End Sub
End Class
