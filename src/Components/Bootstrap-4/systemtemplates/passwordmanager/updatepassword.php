<div class="container p-3">
	<div class="card">
		<div class="card-header">
			<h4>New Password</h4>
		</div>
		<div class="card-body">
			<?php if(!empty($errors)){ ?>
			<div class="alert alert-danger"><?php echo htmlspecialchars(implode(' ', $errors)); ?></div>
			<?php } ?>
			<form method="post" action="<?php echo set_url('passwordmanager/updatepassword/' . rawurlencode($reset_key)); ?>">
				<input class="form-control mb-2" type="password" name="password" placeholder="New Password" required>
				<input class="form-control" type="password" name="confirm_password" placeholder="Confirm Password" required>
				<button class="btn btn-primary mt-3" type="submit">Change Password</button>
			</form>
		</div>
	</div>
</div>
