' Refreshes the dashboard's channel display and passes function-state changes on to its buttons.
' RefreshChannel checks that the active channel belongs to the current category. If so, it reloads
' the settings table, filters the binding source to that channel and looks up rows by key to set a
' preview image, a channel icon, and the captions, tooltips and background images of the function
' buttons, then enables buttons and speed controls by channel type; otherwise it resets all of
' these to defaults. OnFunctionChanged records a changed flag for the active channel and marshals
' SetFunctionState onto the UI thread, which checks the matching button. Both paths share
' _activeChannel, _channelFlags and _hideCountdown.
Partial Friend NotInheritable Class DashboardPanel
	Inherits System.Windows.Forms.UserControl

#Region "Methods"

	Private Sub RefreshChannel()
		' The channel is shown only when it is positive and listed among the channels of
		' _categoryIndex; otherwise the Else branch resets the panel to defaults.
		If _activeChannel > 0 And ChannelConfig.GetCategoryChannels(_categoryIndex).Contains(_activeChannel) Then
			' Reloads the settings table before filtering so the binding source reflects the
			' current stored values.
			SettingsTableAdapter.Fill(SettingsData.GetSettingsTable())

			' The filter places the channel number between two looked-up strings, so the binding
			' source exposes only rows for _activeChannel.
			SettingsBindingSource.Filter = StringResources.LookupString(1433184905) & _activeChannel & StringResources.LookupString(1433184926)

			With SettingsBindingSource
				Dim osmA As System.ComponentModel.PropertyDescriptorCollection
				' Property descriptors are fetched once and reused by every Find below; Find
				' searches one column by key and returns -1 when no row matches.
				osmA = .CurrencyManager.GetItemProperties()
				Dim iPosition As Int32

				If .Count > 0 Then
					iPosition = .Find(osmA(StringResources.LookupString(1433167274)), StringResources.LookupString(1433184918))
					If iPosition >= 0 Then
						' Setting Position makes Current point at the found row; each lookup below
						' repositions before it reads.
						.Position = iPosition
						' The first matched row's value is converted to Boolean, and the preview
						' image row is looked up only when it is true.
						If .Current(StringResources.LookupString(1433156378)) Then
							iPosition = .Find(osmA(StringResources.LookupString(1433167274)), StringResources.LookupString(1433185147))
							If iPosition >= 0 Then
								.Position = iPosition
								Dim sImageFile As String = Startup.RegistryInstallPath & StringResources.LookupString(1433185093)
								Dim imgX As Image = Nothing
								Dim sImagePath As String = sImageFile & .Current(StringResources.LookupString(1433156378))
								If System.IO.File.Exists(sImagePath) Then

									Try
										Dim imgNew As Image
										' Image.FromFile keeps the file locked until imgX is
										' disposed, which happens after the thumbnail is made or
										' in the Catch block.
										imgX = Image.FromFile(sImagePath)
										imgX.RotateFlip(RotateFlipType.Rotate180FlipNone)
										imgX.RotateFlip(RotateFlipType.Rotate180FlipNone)
										Dim iHeight As Integer
										Dim iWidth As Integer
										Dim iSwaTemp As Integer

										iHeight = PreviewPictureBox.Height
										' Scales the width to the box height while keeping the
										' aspect ratio; for example, an 800x600 image in a
										' 300-high box gives a width of 400.
										iWidth = imgX.Width * iHeight \ imgX.Height

										' If the scaled width is narrower than the box, the width
										' becomes the box width and the height grows by the same
										' factor so the image covers the box; for example, a
										' 500x300 box with iWidth 400 gives 500x375.
										If iWidth < PreviewPictureBox.Width Then
											iSwaTemp = PreviewPictureBox.Width
											iHeight = iHeight * iSwaTemp \ iWidth
										Else
											iSwaTemp = iWidth
										End If

										' GetThumbnailImage creates a new image of the computed
										' size, separate from imgX.
										imgNew = imgX.GetThumbnailImage(iSwaTemp, iHeight, Nothing, IntPtr.Zero)

										' The old image is swapped out before it is disposed, so
										' the box never refers to a disposed image.
										Dim imgOld As Image = PreviewPictureBox.Image
										PreviewPictureBox.Image = imgNew
										If imgOld IsNot Nothing Then imgOld.Dispose()

										' A successful load sets _hideCountdown to 40, whereas
										' SetFunctionState sets it to 17.
										_hideCountdown = 40
										_imageLoaded = True
										imgX.Dispose()
									Catch exA As Exception
										' A failure before the assignment leaves the previous
										' preview in place and marks the preview as not loaded.
										If imgX IsNot Nothing Then imgX.Dispose()
										_imageLoaded = False
									End Try


								Else
									_imageLoaded = False
								End If
							Else
								_imageLoaded = False
							End If
						Else
							_imageLoaded = False
						End If
					Else
						_imageLoaded = False
					End If
					' The icon lookup runs whatever the outcome of the preview lookup.
					iPosition = .Find(osmA(StringResources.LookupString(1433167274)), StringResources.LookupString(1433185108))
					If iPosition >= 0 Then
						.Position = iPosition
						Dim sImagePath As String = .Current(StringResources.LookupString(1433156378))

						' Four fixed values map to built-in bitmaps. Any other value names a
						' resource when it starts with the looked-up prefix, or else a file under
						' the install path.
						Select Case sImagePath
							Case StringResources.LookupString(1433185057) : ChannelIconBox.Image = ImageResources2.GetBitmap42()
							Case StringResources.LookupString(1433185077) : ChannelIconBox.Image = ImageResources2.GetBitmap4()
							Case StringResources.LookupString(1433185032) : ChannelIconBox.Image = ImageResources2.GetBitmap7()
							Case StringResources.LookupString(1433185049) : ChannelIconBox.Image = ImageResources2.GetBitmap43()
							Case Else
								' The first four characters are compared with the prefix, and
								' Replace then removes that prefix from the whole string.
								If Mid(sImagePath, 1, 4) = StringResources.LookupString(1433185262) Then
									' Resource
									Dim sResource As String = Replace(sImagePath, StringResources.LookupString(1433185262), String.Empty)
									' A resource name that is not found yields Nothing, and the
									' icon falls back to GetBitmap42.
									Dim imgRes As Image = CType(ImageResources3.GetResourceManager().GetObject(sResource), System.Drawing.Image)
									If Not (IsNothing(imgRes)) Then
										ChannelIconBox.Image = imgRes
									Else
										ChannelIconBox.Image = ImageResources2.GetBitmap42()
									End If
								Else
									sImagePath = Startup.RegistryInstallPath & StringResources.LookupString(1433185251) & sImagePath
									If System.IO.File.Exists(sImagePath) Then
										' Copying into a new Bitmap lets the Using block dispose
										' the file image and release its lock while the icon keeps
										' its own copy.
										Using imgFile As Image = Image.FromFile(sImagePath)
											Dim imgCustom As Image = New Bitmap(imgFile)
											ChannelIconBox.Image = imgCustom
										End Using
									Else
										' A custom file that does not exist falls back to
										' GetBitmap43, as do a missing icon row and an empty row
										' set.
										ChannelIconBox.Image = ImageResources2.GetBitmap43()
									End If
								End If
						End Select

					Else
						ChannelIconBox.Image = ImageResources2.GetBitmap43()
					End If
				Else
					ChannelIconBox.Image = ImageResources2.GetBitmap43()
					_imageLoaded = False
				End If
				' Each button's trimmed Tag is its key prefix: one looked-up suffix finds its
				' caption row and another finds its background image row.
				Dim os As String = Trim(CStr(FunctionButton0.Tag))
				iPosition = .Find(osmA(StringResources.LookupString(1433167274)), CStr(os & StringResources.LookupString(1433155292)))
				If iPosition >= 0 Then
					.Position = iPosition
					FunctionButton0.Text = Trim(CStr(.Current(StringResources.LookupString(1433156378))))
					ButtonToolTip.SetToolTip(FunctionButton0, Trim(CStr(.Current(StringResources.LookupString(1433156378)))))
				Else
					' Without a caption row, the button shows its own tag as text and tooltip.
					With FunctionButton0
						.Text = os
						ButtonToolTip.SetToolTip(FunctionButton0, os)
					End With
				End If


				iPosition = .Find(osmA(StringResources.LookupString(1433167274)), CStr(os & StringResources.LookupString(1433185269)))
				If iPosition >= 0 Then
					.Position = iPosition
					Dim s As String = .Current(StringResources.LookupString(1433156378)).ToString
					' Mid with the InStr result takes the text up to and including the first
					' separator, and only a value whose prefix equals the resource marker used for
					' icons gets a background image.
					Select Case Mid(s, 1, InStr(s, StringResources.LookupString(1433185224)))
						Case Is = StringResources.LookupString(1433185262)
							' Drops the first four characters, the prefix length, to leave the
							' resource name; a 10-character value keeps characters 5 to 10.
							s = Mid(s, 5, s.Length - 4)

							Dim img As Image
							img = CType(ImageResources.GetResourceManager().GetObject(s), System.Drawing.Image)
							With FunctionButton0
								If Not (IsNothing(img)) Then
									' Text is cleared only when the resource exists; a missing
									' resource sets the background to Nothing and keeps the
									' caption.
									.Text = String.Empty
								End If

								.StateCommon.Back.Image = img
							End With
					End Select
				Else
					' With no image row, any background left over from a previous channel is
					' cleared.
					FunctionButton0.StateCommon.Back.Image = Nothing
				End If
				' The same caption and image lookup is repeated for every LatchCheckButton in both
				' function panels; other control types are skipped.
				For Each oCtl As Object In FunctionPanel1.Controls
					If TypeOf oCtl Is LatchCheckButton Then
						Dim oButton As LatchCheckButton = CType(oCtl, LatchCheckButton)
						Dim s As String = Trim(CStr(oButton.Tag))
						iPosition = .Find(osmA(StringResources.LookupString(1433167274)), CStr(s & StringResources.LookupString(1433155292)))
						If iPosition >= 0 Then
							.Position = iPosition
							oButton.Text = Trim(CStr(.Current(StringResources.LookupString(1433156378))))
							ButtonToolTip.SetToolTip(oButton, Trim(CStr(.Current(StringResources.LookupString(1433156378)))))
						Else
							oButton.Text = s
							ButtonToolTip.SetToolTip(oButton, s)
						End If
						iPosition = .Find(osmA(StringResources.LookupString(1433167274)), CStr(s & StringResources.LookupString(1433185269)))
						If iPosition >= 0 Then
							.Position = iPosition
							Dim os2 As String = .Current(StringResources.LookupString(1433156378)).ToString
							Select Case Mid(os2, 1, InStr(os2, StringResources.LookupString(1433185224)))
								Case Is = StringResources.LookupString(1433185262)
									os2 = Mid(os2, 5, os2.Length - 4)
									Dim img As Image
									img = CType(ImageResources.GetResourceManager().GetObject(os2), System.Drawing.Image)
									With oButton
										If Not (IsNothing(img)) Then
											.Text = String.Empty
										End If

										.StateCommon.Back.Image = img
									End With
							End Select
						Else
							oButton.StateCommon.Back.Image = Nothing
						End If
					End If
				Next

				' The second panel is handled in the same way as the first.
				For Each oCtl As Object In FunctionPanel2.Controls
					If TypeOf oCtl Is LatchCheckButton Then
						Dim oButton As LatchCheckButton = CType(oCtl, LatchCheckButton)
						Dim s As String = Trim(CStr(oButton.Tag))
						iPosition = .Find(osmA(StringResources.LookupString(1433167274)), CStr(s & StringResources.LookupString(1433155292)))
						If iPosition >= 0 Then
							.Position = iPosition
							oButton.Text = Trim(CStr(.Current(StringResources.LookupString(1433156378))))
							ButtonToolTip.SetToolTip(oButton, Trim(CStr(.Current(StringResources.LookupString(1433156378)))))
						Else
							oButton.Text = s
							ButtonToolTip.SetToolTip(oButton, s)
						End If
						iPosition = .Find(osmA(StringResources.LookupString(1433167274)), CStr(s & StringResources.LookupString(1433185269)))
						If iPosition >= 0 Then
							.Position = iPosition
							Dim os3 As String = .Current(StringResources.LookupString(1433156378)).ToString
							Select Case Mid(os3, 1, InStr(os3, StringResources.LookupString(1433185224)))
								Case Is = StringResources.LookupString(1433185262)
									os3 = Mid(os3, 5, os3.Length - 4)
									Dim img As Image
									img = CType(ImageResources.GetResourceManager().GetObject(os3), System.Drawing.Image)


									With oButton
										If Not (IsNothing(img)) Then
											.Text = String.Empty
										End If

										.StateCommon.Back.Image = img
									End With
							End Select
						Else
							oButton.StateCommon.Back.Image = Nothing
						End If
					End If

				Next
			End With

			' Both speed controls take the same channel-specific maximum.
			SpeedTrackBar.Maximum = ChannelConfig.GetMaxSpeed(_activeChannel)
			SpeedKnob.SetMaximum(ChannelConfig.GetMaxSpeed(_activeChannel))

			For Each cl As Control In SpeedControlPanel.Controls
				cl.Enabled = True
			Next

			' Channel type decides which function buttons can be used: types 1 to 3 disable
			' buttons 2 to 16, types 4 to 6 enable only buttons 2 to 9, and any other type enables
			' buttons 2 to 16. FunctionButton0 and FunctionButton1 are not changed here.
			Select Case ChannelConfig.GetChannelType(_activeChannel)
				Case 1, 2, 3
					FunctionButton2.Enabled = False
					FunctionButton3.Enabled = False
					FunctionButton4.Enabled = False
					FunctionButton5.Enabled = False
					FunctionButton6.Enabled = False
					FunctionButton7.Enabled = False
					FunctionButton8.Enabled = False
					FunctionButton16.Enabled = False
					FunctionButton15.Enabled = False
					FunctionButton14.Enabled = False
					FunctionButton13.Enabled = False
					FunctionButton12.Enabled = False
					FunctionButton11.Enabled = False
					FunctionButton10.Enabled = False
					FunctionButton9.Enabled = False


				Case 4, 5, 6
					FunctionButton2.Enabled = True
					FunctionButton3.Enabled = True
					FunctionButton4.Enabled = True
					FunctionButton5.Enabled = True
					FunctionButton6.Enabled = True
					FunctionButton7.Enabled = True
					FunctionButton8.Enabled = True
					FunctionButton16.Enabled = False
					FunctionButton15.Enabled = False
					FunctionButton14.Enabled = False
					FunctionButton13.Enabled = False
					FunctionButton12.Enabled = False
					FunctionButton11.Enabled = False
					FunctionButton10.Enabled = False
					FunctionButton9.Enabled = True

				Case Else
					FunctionButton2.Enabled = True
					FunctionButton3.Enabled = True
					FunctionButton4.Enabled = True
					FunctionButton5.Enabled = True
					FunctionButton6.Enabled = True
					FunctionButton7.Enabled = True
					FunctionButton8.Enabled = True
					FunctionButton16.Enabled = True
					FunctionButton15.Enabled = True
					FunctionButton14.Enabled = True
					FunctionButton13.Enabled = True
					FunctionButton12.Enabled = True
					FunctionButton11.Enabled = True
					FunctionButton10.Enabled = True
					FunctionButton9.Enabled = True

			End Select
		Else


			' Reset path: default icon, first mode, speed zero with a maximum of 31, buttons 2 to
			' 16 and the speed panel disabled, and captions restored from the tags.
			ChannelIconBox.Image = ImageResources2.GetBitmap43()
			ModeComboBox.SelectedIndex = 0
			SpeedKnob.SetValue(0)
			' The value is set to zero before Maximum drops to 31, so an earlier value above 31
			' cannot fall outside the new range.
			SpeedTrackBar.Value = 0
			SpeedTrackBar.Maximum = 31
			SpeedKnob.SetMaximum(31)

			ModeImageButton.StateCommon.Back.Image = ImageResources2.GetBitmap31()

			FunctionButton2.Enabled = False
			FunctionButton3.Enabled = False
			FunctionButton4.Enabled = False
			FunctionButton5.Enabled = False
			FunctionButton6.Enabled = False
			FunctionButton7.Enabled = False
			FunctionButton8.Enabled = False
			FunctionButton16.Enabled = False
			FunctionButton15.Enabled = False
			FunctionButton14.Enabled = False
			FunctionButton13.Enabled = False
			FunctionButton12.Enabled = False
			FunctionButton11.Enabled = False
			FunctionButton10.Enabled = False
			FunctionButton9.Enabled = False

			For Each cl As Control In SpeedControlPanel.Controls
				cl.Enabled = False
			Next

			Dim os As String = Trim(CStr(FunctionButton0.Tag))
			FunctionButton0.Text = os
			ButtonToolTip.SetToolTip(FunctionButton0, os)
			FunctionButton0.StateCommon.Back.Image = Nothing

			For Each oCtl As Object In FunctionPanel1.Controls
				If TypeOf oCtl Is LatchCheckButton Then
					Dim oButton As LatchCheckButton = CType(oCtl, LatchCheckButton)
					Dim s As String = Trim(CStr(oButton.Tag))
					oButton.Text = s
					ButtonToolTip.SetToolTip(oButton, s)
					oButton.StateCommon.Back.Image = Nothing
				End If
			Next

			For Each oCtl As Object In FunctionPanel2.Controls
				If TypeOf oCtl Is LatchCheckButton Then
					Dim oButton As LatchCheckButton = CType(oCtl, LatchCheckButton)
					Dim s As String = Trim(CStr(oButton.Tag))
					oButton.Text = s
					ButtonToolTip.SetToolTip(oButton, s)
					oButton.StateCommon.Back.Image = Nothing
				End If
			Next

			' These controls are re-enabled here and may be disabled again at the end if
			' _isInitializing is set.
			ModeComboBox.Enabled = True
			ChannelButton.Enabled = True
			CategoryButton.Enabled = True

		End If
		' Runs on both paths and applies the Controller speed after the speed controls' ranges
		' have been set.
		ApplySpeed(Controller.GetSpeed())
		ShowSpeed(Controller.GetSpeed())

		UpdateModeImage()
		LoadFunctionButtons()

		' During initialization, mode and channel selection are locked whichever branch ran.
		If _isInitializing Then
			ModeComboBox.Enabled = False
			ChannelButton.Enabled = False
		End If

	End Sub

	Private Sub OnMainButtonToggled(sender As Object, e As EventArgs)
		' Sends the main button's checked state to Controller each time it toggles.
		Controller.SetMainFunction(FunctionButton0.Checked)
	End Sub

	Private Sub OnFunctionChanged(iDestinationMediaID As Integer, bPropertyID As Byte, bPropertyValue As Boolean)

		' Only positive IDs equal to the active channel are handled; notices for other channels
		' are ignored.
		If iDestinationMediaID > 0 Then
			If iDestinationMediaID = _activeChannel Then
				' _channelFlags holds the last value for each property, so repeated notices with
				' the same value cause no UI work.
				If _channelFlags(bPropertyID) <> bPropertyValue Then
					_channelFlags(bPropertyID) = bPropertyValue
					' The notice may arrive off the UI thread; BeginInvoke queues SetFunctionState
					' without blocking the caller.
					If Me.InvokeRequired Then
						Me.BeginInvoke(New FunctionCallback(AddressOf SetFunctionState), bPropertyID, bPropertyValue)
					Else
						SetFunctionState(bPropertyID, bPropertyValue)
					End If
				End If
			End If
		End If

	End Sub

	Private Sub SetFunctionState(bProperty As Byte, bValue As Boolean)
		' Each state change resets _hideCountdown to 17.
		_hideCountdown = 17
		' Property IDs 0 to 16 map directly to FunctionButton0 to FunctionButton16; any other ID
		' changes only the countdown.
		Select Case bProperty
			Case 0
				FunctionButton0.Checked = bValue
			Case 1
				FunctionButton1.Checked = bValue
			Case 2
				FunctionButton2.Checked = bValue
			Case 3
				FunctionButton3.Checked = bValue
			Case 4
				FunctionButton4.Checked = bValue
			Case 5
				FunctionButton5.Checked = bValue
			Case 6
				FunctionButton6.Checked = bValue
			Case 7
				FunctionButton7.Checked = bValue
			Case 8
				FunctionButton8.Checked = bValue
			Case 9
				FunctionButton9.Checked = bValue
			Case 10
				FunctionButton10.Checked = bValue
			Case 11
				FunctionButton11.Checked = bValue
			Case 12
				FunctionButton12.Checked = bValue
			Case 13
				FunctionButton13.Checked = bValue
			Case 14
				FunctionButton14.Checked = bValue
			Case 15
				FunctionButton15.Checked = bValue
			Case 16
				FunctionButton16.Checked = bValue
		End Select
	End Sub

#End Region

End Class
